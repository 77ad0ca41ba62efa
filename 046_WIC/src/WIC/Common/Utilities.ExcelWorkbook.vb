Namespace WIC.Common

    Partial Public Class Utilities

        ''' <summary>
        ''' Writes each table of ds to its own worksheet of a new Excel workbook saved as filename:
        ''' the column names in the first row, then one row per data row. Worksheet i is named
        ''' sheetNames(i) where given. With autoFitColumns the columns are sized to their contents.
        ''' </summary>
        Public Shared Sub CreateExcelWorkbook(ByVal filename As String, ByVal sheetNames() As String, ByVal ds As DataSet, Optional ByVal autoFitColumns As Boolean = False)
            Dim oExcel As Microsoft.Office.Interop.Excel.Application = OfficeAutomation.CreateExcel()
            Try
                Dim book As Microsoft.Office.Interop.Excel.Workbook = oExcel.Workbooks.Add()
                For t As Integer = 0 To ds.Tables.Count - 1
                    Dim table As DataTable = ds.Tables(t)
                    Dim sheet As Microsoft.Office.Interop.Excel.Worksheet
                    If t < book.Worksheets.Count Then
                        sheet = CType(book.Worksheets(t + 1), Microsoft.Office.Interop.Excel.Worksheet)
                    Else
                        sheet = book.Worksheets.Add(After:=book.Worksheets(book.Worksheets.Count))
                    End If
                    If sheetNames IsNot Nothing AndAlso t < sheetNames.Length AndAlso Not String.IsNullOrEmpty(sheetNames(t)) Then sheet.Name = sheetNames(t)
                    For c As Integer = 0 To table.Columns.Count - 1
                        sheet.Cells(1, c + 1).Value = table.Columns(c).ColumnName
                    Next
                    For r As Integer = 0 To table.Rows.Count - 1
                        For c As Integer = 0 To table.Columns.Count - 1
                            sheet.Cells(r + 2, c + 1).Value = table.Rows(r)(c)
                        Next
                    Next
                    If autoFitColumns Then sheet.Columns.AutoFit()
                Next
                book.SaveAs(filename)
            Finally
                OfficeAutomation.CloseExcel(oExcel)
            End Try
        End Sub

    End Class
End Namespace
