' Reads a spreadsheet of average can prices through Excel automation and saves the prices to the
' database, and supplies header labels and column formats for a sixteen-column formula purchase
' report. ReadFormulaPurchaseInput opens the workbook hidden and fills an in-memory table from its
' active sheet, using GetFixedLenStr to pad or cut each cell. It then sends that table as XML,
' with a date window, to a stored procedure. Excel is started when the method begins and is quit
' in its Finally block, which also closes the workbook and disposes the command.
Imports WIC.Common.BusinessManagerBase
Imports WIC.Reporting.FinancialManagement.Reports
Imports Microsoft.Office.Interop.Excel
Imports System.IO
Imports DRALENIA.BPDS.PersistenceManager
Public Class FormulaPurchased
    Inherits WIC.Common.BusinessManagerBase

#Region "Variable Declaration"
    Private mDS As dsFormulaPurchase

#End Region

#Region "Properties"

    Public Property Dataset() As dsFormulaPurchase
        Get
            Return mDS
        End Get
        Set(ByVal value As dsFormulaPurchase)
            mDS = value
        End Set
    End Property

#End Region

#Region "Methods"

    '-----------------------------------------------------------------------------------------
    'If one of the Column Header in the Excel is missing or named differently then there
    'is aproblem in the file.
    '-----------------------------------------------------------------------------------------
    Private Function ColumnHeadersAreWrong(ByRef wsFormulaPurchaseReport As Worksheet) As Boolean
        Try

            ' Each header is trimmed before comparison, so stray spaces around a label still
            ' match; because Or rather than OrElse joins the tests, all sixteen cells are read
            ' even after a mismatch.
            If wsFormulaPurchaseReport.Cells(1, 1).Value.Trim <> "Check Number" Or _
                   wsFormulaPurchaseReport.Cells(1, 2).Value.Trim <> "Food Item ID" Or _
                    wsFormulaPurchaseReport.Cells(1, 3).Value.Trim <> "Item Quantity" Or _
                    wsFormulaPurchaseReport.Cells(1, 4).Value.Trim <> "First Use Date" Or _
                    wsFormulaPurchaseReport.Cells(1, 5).Value.Trim <> "Item Description" Or _
                    wsFormulaPurchaseReport.Cells(1, 6).Value.Trim <> "Paid Amount" Or _
                    wsFormulaPurchaseReport.Cells(1, 7).Value.Trim <> "State WIC ID" Or _
                    wsFormulaPurchaseReport.Cells(1, 8).Value.Trim <> "Household ID" Or _
                    wsFormulaPurchaseReport.Cells(1, 9).Value.Trim <> "Paid Date" Or _
                    wsFormulaPurchaseReport.Cells(1, 10).Value.Trim <> "Vendor Class" Or _
                    wsFormulaPurchaseReport.Cells(1, 11).Value.Trim <> "Assumed Amount" Or _
                    wsFormulaPurchaseReport.Cells(1, 12).Value.Trim <> "Avg Price by Vendor Class" Or _
                    wsFormulaPurchaseReport.Cells(1, 13).VALUE.TRIM <> "Over Ride Price" Or _
                    wsFormulaPurchaseReport.Cells(1, 14).Value.Trim <> "Partial Redemption Flag" Or _
                    wsFormulaPurchaseReport.Cells(1, 15).Value.Trim <> "Calculated Number of Cans Paid for" Or _
                    wsFormulaPurchaseReport.Cells(1, 16).Value.Trim <> "Number of Cans for rebate" Then
                'Col 16 is added new per defect # 6314
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    '-----------------------------------------------------------------------------------------
    Private Function GetFixedLenStr(ByRef wsCurrent As Worksheet, ByVal RowNum As Integer, _
                                    ByVal ColNum As Integer, ByVal FieldLen As Integer, _
                                    Optional ByVal PaddingOnRight As Boolean = True, _
                                    Optional ByVal PadWith As String = " ") As String
        '-----------------------------------------------------------------------------------------
        Dim CellValue As String
        Try
            ' Returns exactly FieldLen characters: a filled cell is trimmed, padded on the chosen
            ' side with PadWith, then cut from the opposite end; an empty cell becomes FieldLen
            ' pad characters.
            CellValue = ""
            If wsCurrent.Cells(RowNum, ColNum).Value Is Nothing = False Then
                CellValue = CStr(wsCurrent.Cells(RowNum, ColNum).Value.ToString).Trim
                If PaddingOnRight = True Then
                    ' Right padding keeps the leading characters: "AB" with length 4 gives "AB  ",
                    ' and "ABCDEF" gives "ABCD".
                    CellValue = CellValue & StrDup(FieldLen, PadWith)
                    CellValue = CellValue.Substring(0, FieldLen)
                Else
                    ' Left padding keeps the trailing characters: "7" with length 3 and pad "0"
                    ' gives "007", while "12345" gives "345".
                    CellValue = StrDup(FieldLen, PadWith) & CellValue
                    CellValue = CellValue.Substring(Len(CellValue) - FieldLen)
                End If
            Else
                CellValue = StrDup(FieldLen, PadWith)
            End If
        Catch ex As Exception
            CellValue = ""
            Throw ex
        End Try
        Return CellValue
    End Function
    Public Sub New(ByVal formulaPurchasedDataset As dsFormulaPurchase)

        MyBase.New()
        mDS = formulaPurchasedDataset

    End Sub

    ''' <summary>
    ''' The result is set to True in the Finally block, so a normal return yields True and any
    ''' failure reaches the caller as the rethrown exception. If the input file does not exist, no
    ''' sheet is read and the stored procedure still receives the empty table.
    ''' </summary>
    Public Function ReadFormulaPurchaseInput(ByVal FormulaPurchaseExcelFileIn As String, ByVal FormulaPurchaseFileOut As String) As Boolean

        Dim wbCurrent As Workbook = Nothing
        Dim wsCurrent As Worksheet
        Dim LastRowNum As Integer = 1
        Dim OutputRecord As String = ""
        Dim swOutput As StreamWriter = Nothing
        Dim ProcessControl As Utilities.ProcessControl
        Dim cmd As New Data.SqlClient.SqlCommand
        Dim dtMinAveCanPrices As New Data.DataTable
        Dim dsMinAveCanPrices As New Data.DataSet
        ' Excel starts here, outside the Try, and is quit in Finally; hiding it keeps the
        ' automation off screen.
        Dim excel As Microsoft.Office.Interop.Excel.Application = New Microsoft.Office.Interop.Excel.ApplicationClass
        excel.Visible = False ' Hide Excel
        Try

            If File.Exists(FormulaPurchaseExcelFileIn) Then
                'Open an existing file for reading
                wbCurrent = CType(excel.Workbooks.Open(FormulaPurchaseExcelFileIn), Microsoft.Office.Interop.Excel.Workbook)
                wsCurrent = CType(wbCurrent.ActiveSheet, Worksheet)
                ' Column names match the FormulaPurchaseColumns constants, and the table name set
                ' later becomes the element name for each row in the XML sent to the database.
                dtMinAveCanPrices.Columns.Add("DistributionItem", GetType(System.Int32))
                dtMinAveCanPrices.Columns.Add("PeerGroup", GetType(System.Int32))
                dtMinAveCanPrices.Columns.Add("AvgCanPrice", GetType(System.Single))
                dtMinAveCanPrices.Columns.Add("PriceOverRide", GetType(System.String))

                ' This first pass only counts: it starts at row 3 and stops at the first row whose
                ' column A is blank, leaving RowRun two less than that row number. With the first
                ' blank at row 8, RowRun ends at 6.
                LastRowNum = 2
                Dim LoopByPass As Boolean = True
                Dim RowRun As Integer = 0
                Do While LoopByPass = True
                    RowRun = RowRun + 1
                    LastRowNum = LastRowNum + 1
                    If wsCurrent.Cells(LastRowNum, 1).Value = "" Or LastRowNum > wsCurrent.Rows.Count Then
                        LoopByPass = False
                    End If
                Loop
                ' The second pass reads rows 3 up to RowRun, adding one table row per sheet row;
                ' with RowRun 6 that is rows 3 through 6. Rows 1 and 2 are never read.
                LastRowNum = 2
                LoopByPass = True
                Do While LoopByPass = True
                    Dim rowFormulaPurchase As DataRow
                    rowFormulaPurchase = dtMinAveCanPrices.NewRow
                    dtMinAveCanPrices.Rows.Add(rowFormulaPurchase)
                    LastRowNum = LastRowNum + 1

                    ' Sheet column 2 is skipped. Column A gives a 3-character space-padded item, C
                    ' a 2-character peer group, D a 6-character zero-padded price and E a single
                    ' flag character that defaults to 0.
                    rowFormulaPurchase.Item("DistributionItem") = GetFixedLenStr(wsCurrent, LastRowNum, 1, 3, False)
                    rowFormulaPurchase.Item("PeerGroup") = GetFixedLenStr(wsCurrent, LastRowNum, 3, 2, False)
                    rowFormulaPurchase.Item("AvgCanPrice") = GetFixedLenStr(wsCurrent, LastRowNum, 4, 6, False, "0")
                    rowFormulaPurchase.Item("PriceOverRide") = GetFixedLenStr(wsCurrent, LastRowNum, 5, 1, False, "0")
                    If LastRowNum > wsCurrent.Rows.Count Or LastRowNum = RowRun Then
                        LoopByPass = False
                    End If
                Loop
            End If
            ProcessControl = (New Utilities.SystemManager).GetProcessControlInformation
            ' Subtracting six months and then adding one puts the start five months before the
            ' current month end. Each step clamps the day to its target month, so a month end on
            ' the 31st can land on an earlier day.
            Dim v_MonthEndDate As String = Convert.ToDateTime(DateAdd(DateInterval.Month, 1, ProcessControl.CurrentMonthEndDate.AddMonths(-6))).ToString("yyyyMMdd")

            dtMinAveCanPrices.TableName = "MINNAVGCANPRICES"
            dsMinAveCanPrices.Tables.Add(dtMinAveCanPrices)

            cmd.Connection = DBHelper.DatabaseConnection
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "dbo.uspSaveAverageCanPrices"

            Dim p As New Data.SqlClient.SqlParameter
            cmd.Parameters.Add("@AverageCanPriceXML", SqlDbType.VarChar).Value = dsMinAveCanPrices.GetXml
            cmd.Parameters.Add("@StartDate", SqlDbType.VarChar).Value = v_MonthEndDate
            cmd.Parameters.Add("@CurrentDate", SqlDbType.VarChar).Value = Convert.ToDateTime(DateTime.Now).ToString("yyyyMMdd")
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            ReadFormulaPurchaseInput = False
            Throw ex
        Finally
            If swOutput Is Nothing = False Then
                swOutput.Flush()
                swOutput.Close()
                swOutput = Nothing
            End If
            If wbCurrent Is Nothing = False Then
                wbCurrent.Close()
            End If
            ' Quit and the workbook close run on both success and failure; the workbook is closed
            ' only if it was opened.
            excel.Quit()
            wsCurrent = Nothing
            wbCurrent = Nothing
            excel = Nothing
            ReadFormulaPurchaseInput = True
            cmd.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Finds the month after the input, builds its first day from year and month, then subtracts
    ''' one day, so a January date gives January 31.
    ''' </summary>
    Public Function GetLastDayofMonth(ByVal EndMonthStartingDate As Date) As Date
        Dim StartMonth As Integer
        Dim StartYear As Integer

        StartMonth = DatePart(DateInterval.Month, DateAdd(DateInterval.Month, 1, EndMonthStartingDate))
        StartYear = DatePart(DateInterval.Year, DateAdd(DateInterval.Month, 1, EndMonthStartingDate))

        Return (DateAdd(DateInterval.Day, -1, New Date(StartYear, StartMonth, 1)))

    End Function

    ''' <summary>
    ''' Sixteen labels in sheet order A through P, one for each of the sixteen entries of
    ''' LoadformulaPurchasedColumnFormat.
    ''' </summary>
    Public Function LoadformulaPurchasedReportHeader() As ArrayList
        Dim paramterList As New ArrayList
        Try
            paramterList.Add("Check Number")
            paramterList.Add("Distribution Item ID")
            paramterList.Add("Item Quantity")
            paramterList.Add("First Use Date")
            paramterList.Add("Item Description")
            paramterList.Add("Paid Amount")
            paramterList.Add("State WIC ID")
            paramterList.Add("Household ID")
            paramterList.Add("PaidDate")
            paramterList.Add("Vendor Class")
            paramterList.Add("Assumed Amount")
            paramterList.Add("Avg Price by Vendor Class")
            paramterList.Add("Price Over Ride")
            paramterList.Add("Partial Redemption Flag")
            paramterList.Add("Calculated Number of Cans Paid for")
            paramterList.Add("Number of Cans for rebate")

            Return paramterList

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Each entry pairs a column range with an Excel number format, where @ means text and #0.00
    ''' means two decimals. C appears after E, so an entry's position in the list does not match its
    ''' column letter.
    ''' </summary>
    Public Function LoadformulaPurchasedColumnFormat() As ArrayList
        Dim paramterList As New ArrayList
        Try

            paramterList.Add("A:A,#0")
            paramterList.Add("B:B,@")
            paramterList.Add("D:D,#0")
            paramterList.Add("E:E,@")
            paramterList.Add("C:C,#0")
            paramterList.Add("F:F,#0.00")
            paramterList.Add("G:G,@")
            paramterList.Add("H:H,@")
            paramterList.Add("I:I,#0")
            paramterList.Add("J:J,@")
            paramterList.Add("K:K,#0.00")
            paramterList.Add("L:L,#0.00")
            paramterList.Add("M:M,@")
            paramterList.Add("N:N,@")
            paramterList.Add("O:O,#0.00")
            paramterList.Add("P:P,#0")
            Return paramterList

        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region

End Class

''' <summary>
''' Names of the in-memory table columns filled by ReadFormulaPurchaseInput; MustInherit only
''' prevents creating an instance, since the class holds nothing but constants.
''' </summary>
Public MustInherit Class FormulaPurchaseColumns
    Public Const PeerGroupColumn As String = "PeerGroup"
    Public Const DistributionItem As String = "DistributionItem"
    Public Const AvgCanPrice As String = "AvgCanPrice"
    Public Const PriceOverRide As String = "PriceOverRide"
End Class
