' Moves tabular data between DataSets and Excel workbooks by driving an Excel instance through COM
' interop. Reading opens a file, turns each worksheet into a DataTable whose columns come from its
' first row, and then closes Excel. Writing goes from grid or table to a DataSet; LoadDatatable
' then creates a workbook with one sheet per table and AddTable fills it, after which the file is
' saved and Excel is either closed or shown. Each public entry point sets the shared mExcel,
' mWorkBook, mDS and lock-list fields before the builders run. The formatting settings stay on the
' instance from one call to the next.
Imports Microsoft.Office.Interop
Imports System.Runtime.InteropServices.Marshal
Imports System.Reflection


Public Class DatasetExcelConversion

    ' Only a COM object is released: an Excel that is no COM server (the stand-in) has nothing to release.
    Private Shared Sub ReleaseComObject(ByVal o As Object)
        If IsComObject(o) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(o)
    End Sub
    ''' <summary>
    ''' Data being read or written by the current call; the public entry points replace it.
    ''' </summary>
    Private mDS As DataSet
    Private mFileName As String
    ''' <summary>
    ''' Excel instance that every cell and range call goes through; mExcel.Cells and mExcel.Range
    ''' address the active sheet.
    ''' </summary>
    Private mExcel As Excel.ApplicationClass
    Private mWorkBook As Excel.Workbook
    ''' <summary>
    ''' Column names and sheet row numbers that get validation in AddTable. Both must be non-Nothing
    ''' arrays because AddTable calls Contains on them.
    ''' </summary>
    Dim mColumnsToLock() As String
    Dim mRowNumsToLock() As Integer
    ''' <summary>
    ''' Keyed by 1-based column position; the text "{RowIndex}" in a formula is replaced with the
    ''' sheet row being written.
    ''' </summary>
    Private mFormulas As New Generic.Dictionary(Of Integer, String)
    ''' <summary>
    ''' Number formats keyed by 1-based column position; they override the text format applied when
    ''' mDefaultFormatText is set.
    ''' </summary>
    Private mFormats As New Generic.Dictionary(Of Integer, String)
    Private mHeaderEntries As New Generic.List(Of HeaderEntry)
    Private mPrintOrientation As PaperOrientation = PaperOrientation.Portrait
    Private mHeadingBottomBorders As Boolean = False
    Private mColumnHeadingAlignments As New Generic.Dictionary(Of Integer, HorizontalAlignment)
    Private mDefaultFormatText As Boolean = True
    ''' <summary>
    ''' Optional progress bar updated while AddTable writes data rows; Nothing disables progress
    ''' reporting.
    ''' </summary>
    Public mPB As ProgressBar

    ''' <summary>
    ''' Describes a title cell or merged block written above the column headings. Points are
    ''' 1-based, with X as the column and Y as the row.
    ''' </summary>
    Public Structure HeaderEntry

        Private _Value As String
        Private _Start, _End As System.Drawing.Point
        Private _HAlign As HorizontalAlignment
        Private _Bold As Boolean
        Private _HasBottomBorder As Boolean


        Public Sub New(ByVal Value As String, ByVal StartingCell As Drawing.Point, ByVal EndingCell As Drawing.Point, _
                 Optional ByVal HAlign As HorizontalAlignment = HorizontalAlignment.Left, Optional ByVal Bold As Boolean = False, Optional ByVal HasBottomBorder As Boolean = False)
            _Value = Value
            _Start = StartingCell
            _End = EndingCell
            _HAlign = HAlign
            _Bold = Bold
            _HasBottomBorder = HasBottomBorder
        End Sub

        Public Property Value As String
            Get
                Return _Value
            End Get
            Set(ByVal value_ As String)
                _Value = value_
            End Set
        End Property

        Public Property StartingCell As Drawing.Point
            Get
                Return _Start
            End Get
            Set(ByVal value As Drawing.Point)
                _Start = value
            End Set
        End Property

        Public Property EndingCell As Drawing.Point
            Get
                Return _End
            End Get
            Set(ByVal value As Drawing.Point)
                _End = value
            End Set
        End Property

        Public Property HAlign As HorizontalAlignment
            Get
                Return _HAlign
            End Get
            Set(ByVal value As HorizontalAlignment)
                _HAlign = value
            End Set
        End Property

        Public Property Bold As Boolean
            Get
                Return _Bold
            End Get
            Set(ByVal value As Boolean)
                _Bold = value
            End Set
        End Property

        Public Property HasBottomBorder As Boolean
            Get
                Return _HasBottomBorder
            End Get
            Set(ByVal value As Boolean)
                _HasBottomBorder = value
            End Set
        End Property

    End Structure


    ''' <summary>
    ''' These values are assigned directly to Range.HorizontalAlignment in AddTable, so they must be
    ''' the numbers Excel accepts.
    ''' </summary>
    Public Enum HorizontalAlignment As Integer
        Left = -4131
        Right = -4152
        Center = -4108
        Justify = -4130
        xlLeft = Left
        xlRight = Right
        xlCenter = Center
    End Enum

    ''' <summary>
    ''' Assigned directly to PageSetup.Orientation for every sheet that AddTable fills.
    ''' </summary>
    Public Enum PaperOrientation As Integer
        Portrait = 1
        Landscape = 2
        xlLandscape = Landscape
    End Enum

    ''' <summary>
    ''' Formulas are applied after the cell value is written, so a formula replaces the value in
    ''' that column.
    ''' </summary>
    Public Property Formulas() As Generic.Dictionary(Of Integer, String)
        Get
            Return mFormulas
        End Get
        Set(ByVal value As Generic.Dictionary(Of Integer, String))
            mFormulas = value
        End Set
    End Property

    Public Property Formats() As Generic.Dictionary(Of Integer, String)
        Get
            Return mFormats
        End Get
        Set(ByVal value As Generic.Dictionary(Of Integer, String))
            mFormats = value
        End Set
    End Property

    ''' <summary>
    ''' When True, every data cell is given the text format "@" before its value is written.
    ''' </summary>
    Public Property DefaultAllFormatsToText() As Boolean
        Get
            Return mDefaultFormatText
        End Get
        Set(ByVal value As Boolean)
            mDefaultFormatText = value
        End Set
    End Property

    ''' <summary>
    ''' Entries are laid out before the column headings, and the lowest row they reach decides where
    ''' the headings go.
    ''' </summary>
    Public ReadOnly Property HeaderEntries() As Generic.List(Of HeaderEntry)
        Get
            Return mHeaderEntries
        End Get
    End Property

    Public Property PrintOrientation() As PaperOrientation
        Get
            Return mPrintOrientation
        End Get
        Set(ByVal value As PaperOrientation)
            If IsNothing(value) Then
                Throw New Exception("Invalid paper orientation setting.")
            End If

            mPrintOrientation = value
        End Set
    End Property

    Public Property HeadingsHaveBottomBorder() As Boolean
        Get
            Return mHeadingBottomBorders
        End Get
        Set(ByVal value As Boolean)
            mHeadingBottomBorders = value
        End Set
    End Property

    ''' <summary>
    ''' Keys are 1-based column positions (DataColumn.Ordinal + 1), and only the heading cell gets
    ''' the alignment.
    ''' </summary>
    Public ReadOnly Property ColumnHeadingAlignments() As Generic.Dictionary(Of Integer, HorizontalAlignment)
        Get
            Return mColumnHeadingAlignments
        End Get
    End Property

    ''' <summary>
    ''' Returns an empty DataSet when the file does not exist and Nothing if anything fails. Finally
    ''' calls Close on every path, including the early Returns.
    ''' </summary>
    Public Function ConvertFileToDataSet(ByVal FileName As String) As DataSet

        Try

            mDS = New DataSet
            mFileName = FileName

            If IO.File.Exists(mFileName) Then
                ' A fresh Excel instance is started for each read and quit by Close.
                mExcel = New Excel.ApplicationClass
                mExcel.Visible = True
                mWorkBook = mExcel.Workbooks.Open(FileName:=mFileName)

                ' One DataTable per worksheet, added in sheet order, so table index X-1 matches
                ' sheet X.
                For X As Integer = 1 To mWorkBook.Worksheets.Count
                    Dim DT As New DataTable
                    mDS.Tables.Add(DT)

                    Dim WorkSheet As Excel.Worksheet = mWorkBook.Worksheets(X)

                    If WorkSheet Is Nothing Then
                        Return Nothing
                    End If

                    ' Activation is required because the reads below go through mExcel.Cells,
                    ' which addresses the active sheet.
                    WorkSheet.Activate()

                    Dim LastColIndex As Integer = 0

                    ' Headings are read left to right until the first empty cell in row 1. Spaces
                    ' become underscores, so "Unit Price" names a column "Unit_Price". A repeated
                    ' heading makes Columns.Add throw, and the method then returns Nothing.
                    For X2 As Integer = 1 To WorkSheet.Columns.Count
                        If mExcel.Cells(1, X2).value = Nothing Then Exit For
                        LastColIndex = X2
                        Dim DC As New DataColumn(CStr(mExcel.Cells(1, X2).value).Replace(" ", "_"))
                        DT.Columns.Add(DC)

                    Next

                    ' Rows are read from row 2 until column A is empty, so a blank first cell ends
                    ' the table even if later rows hold data.
                    For X2 As Integer = 2 To mExcel.Rows.Count
                        If mExcel.Cells(X2, 1).value Is Nothing Then Exit For
                        Dim objects() As String = {}

                        For X3 As Integer = 1 To LastColIndex
                            Dim myRange As Excel.Range = mExcel.Cells(X2, X3)
                            ' The array grows by one slot per cell and ends with LastColIndex
                            ' entries, matching the number of columns created above.
                            ReDim Preserve objects(X3 - 1)
                            objects(X3 - 1) = myRange.Value(Missing.Value)

                        Next
                        Dim R As DataRow = DT.Rows.Add(objects)

                    Next

                Next

            End If

        Catch exp As Exception
            Return Nothing
        Finally
            Close()

        End Try

        Return mDS

    End Function


    ''' <summary>
    ''' Only visible columns are exported, and every value becomes a String taken from the cell's
    ''' formatted display text. The grid's new-row placeholder is always skipped; hidden rows are
    ''' skipped only when bHideHiddenRows is True.
    ''' </summary>
    Public Sub ConvertDgvToFile(ByVal dgv As DataGridView, ByVal ColumnsToLock() As String, ByVal RowNumsToLock() As Integer, ByVal FileName As String, ByRef bOpen As Boolean, Optional bHideHiddenRows As Boolean = False)
        Dim dt As New DataTable
        Dim DC As DataColumn
        Dim DR As DataRow

        For Each DGVC As DataGridViewColumn In dgv.Columns
            If Not DGVC.Visible Then Continue For

            ' Two visible columns with the same header would make Columns.Add throw.
            DC = New DataColumn(GetColumnHeader(DGVC), GetType(String))
            dt.Columns.Add(DC)
        Next

        For Each DGVR As DataGridViewRow In dgv.Rows
            If (bHideHiddenRows AndAlso Not DGVR.Visible) OrElse DGVR.IsNewRow Then
                Continue For
            End If

            DR = dt.NewRow
            For Each DGVC As DataGridViewColumn In dgv.Columns
                If Not DGVC.Visible Then Continue For

                ' Null cells are written as empty strings instead of their formatted value.
                If DGVR.Cells(DGVC.Name).Value Is Nothing Then
                    DR(GetColumnHeader(DGVC)) = ""
                Else
                    DR(GetColumnHeader(DGVC)) = DGVR.Cells(DGVC.Name).FormattedValue
                End If

            Next
            dt.Rows.Add(DR)
        Next

        ConvertDataSetToFile(dt, ColumnsToLock, RowNumsToLock, FileName, bOpen)

    End Sub

    ''' <summary>
    ''' Uses the header text with spaces turned into underscores, falling back to the column Name
    ''' when the header is empty.
    ''' </summary>
    Private Function GetColumnHeader(ByVal c As DataGridViewColumn) As String

        If c.HeaderText.Replace(" ", "_") <> "" Then
            Return c.HeaderText.Replace(" ", "_")
        Else
            Return c.Name()

        End If
    End Function


    ''' <summary>
    ''' A copy is added because a DataTable that already belongs to another DataSet cannot be added
    ''' to a new one. The caller's table is left untouched.
    ''' </summary>
    Public Sub ConvertDataSetToFile(ByVal dt As DataTable, ByVal ColumnsToLock() As String, ByVal RowNumsToLock() As Integer, ByVal FileName As String, ByRef bOpen As Boolean)

        Dim ds As New DataSet
        ds.Tables.Add(dt.Copy())

        ConvertDataSetToFile(ds, ColumnsToLock, RowNumsToLock, FileName, bOpen)

    End Sub


    ''' <summary>
    ''' Builds the workbook, saves it to FileName, then either reopens it visibly (bOpen) or closes
    ''' Excel. On any failure Excel is closed and the exception rethrown.
    ''' </summary>
    Public Sub ConvertDataSetToFile(ByVal ds As DataSet, ByVal ColumnsToLock() As String, ByVal RowNumsToLock() As Integer, ByVal FileName As String, Optional ByRef bOpen As Boolean = False, Optional ByRef PB As ProgressBar = Nothing)
        mPB = PB
        mDS = ds
        mColumnsToLock = ColumnsToLock
        mRowNumsToLock = RowNumsToLock
        Try
            LoadDatatable()
            mFileName = FileName

            ' Any existing file is deleted first, so SaveAs writes a new file at that path.
            If System.IO.File.Exists(mFileName) Then
                System.IO.File.Delete(mFileName)
            End If

            mWorkBook.SaveAs(Filename:=mFileName, AccessMode:=Excel.XlSaveAsAccessMode.xlNoChange)
        Catch
            Close()
            Throw
        End Try

        If bOpen Then
            ' The saved file is opened again in the same Excel instance and left for the user, so
            ' Close is not called here.
            mExcel.Workbooks.Open(FileName:=mFileName)
            mExcel.Visible = True
        Else
            Close()
        End If

    End Sub

    ''' <summary>
    ''' Builds the workbook without saving it and hands it to the user. The references are dropped
    ''' without quitting Excel, so the instance stays open.
    ''' </summary>
    Public Sub DisplayDataSetInExcel(ByVal ds As DataSet, ByVal ColumnsToLock() As String, ByVal RowNumsToLock() As Integer)
        mDS = ds
        mColumnsToLock = ColumnsToLock
        mRowNumsToLock = RowNumsToLock
        LoadDatatable()
        mExcel.Visible = True
        mExcel.ScreenUpdating = True
        mWorkBook = Nothing
        mExcel = Nothing

    End Sub


    ''' <summary>
    ''' Starts a new Excel instance with an empty workbook. Existing sheets are reused by index, and
    ''' Sheets.Add supplies more when there are more tables than sheets.
    ''' </summary>
    Private Sub LoadDatatable()
        Dim WorkSheet As Excel.Worksheet
        mExcel = New Excel.ApplicationClass
        mWorkBook = mExcel.Workbooks.Add

        'Each datatable gets it's own worksheet in the Excel output
        For X As Integer = 1 To mDS.Tables.Count
            Dim dt As DataTable = mDS.Tables((X - 1))

            If X > mWorkBook.Sheets.Count Then
                WorkSheet = CType(mWorkBook.Sheets.Add, Excel.Worksheet)
            Else
                WorkSheet = CType(mWorkBook.Sheets(X), Excel.Worksheet)
            End If

            ' AddTable writes through mExcel.Cells and mExcel.Range, which target the active
            ' sheet, so this sheet must be active first.
            WorkSheet.Activate()
            AddTable(dt, WorkSheet)
            If Not WorkSheet Is Nothing Then
                ReleaseComObject(WorkSheet)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Closes the workbook, quits Excel and releases both COM objects. The forced collection and
    ''' finalizer wait let the runtime wrappers release Excel. Errors are swallowed so cleanup never
    ''' throws.
    ''' </summary>
    Private Sub Close()
        Try
            If Not mWorkBook Is Nothing Then
                mWorkBook.Close()
                ReleaseComObject(mWorkBook)
            End If

            If Not mExcel Is Nothing Then
                mExcel.Quit()
                ReleaseComObject(mExcel)
            End If

            GC.Collect()
            GC.WaitForPendingFinalizers()

        Catch ex As Exception
            Dim strError As String = ex.ToString()
        End Try
    End Sub

    ''' <summary>
    ''' Lays out header entries, then one heading row, then one sheet row per DataRow. RowIndex
    ''' holds the last sheet row used, so headings land on RowIndex + 1.
    ''' </summary>
    Private Sub AddTable(ByVal dt As DataTable, ByVal WorkSheet As Excel.Worksheet)
        Dim xColumnCount As Integer = 0
        Dim DC As DataColumn
        Dim DR As DataRow
        Dim RowIndex As Integer = 0
        WorkSheet.PageSetup.Orientation = mPrintOrientation

        'Do this first because anything that is output on the first row - even headers - causes problems with it
        If HeaderEntries.Count > 0 Then
            For Each X As HeaderEntry In HeaderEntries
                ' Cells takes (row, column), so Y is passed first.
                Dim HR As Excel.Range = mExcel.Range(mExcel.Cells(X.StartingCell.Y, X.StartingCell.X), mExcel.Cells(X.EndingCell.Y, X.EndingCell.X))
                If X.StartingCell <> X.EndingCell Then
                    HR.Merge()
                End If

                'Starting point should be the last point, not the starting point of the beginning row
                If X.StartingCell.Y > RowIndex AndAlso _
                    X.StartingCell.Y >= X.EndingCell.Y Then
                    RowIndex = X.StartingCell.Y
                Else
                    If X.EndingCell.Y > RowIndex Then
                        RowIndex = X.EndingCell.Y
                    End If
                End If

                HR.HorizontalAlignment = X.HAlign
                HR.VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
                HR.Font.Bold = X.Bold

                If X.HasBottomBorder Then
                    HR.Borders(Excel.XlBordersIndex.xlEdgeBottom).Weight = Excel.XlBorderWeight.xlThin
                End If

                HR.value(Missing.Value) = X.Value
                If Not HR Is Nothing Then
                    ReleaseComObject(HR)
                End If

            Next
        End If

        For Each DC In dt.Columns
            xColumnCount += 1
            Dim myRange As Excel.Range = mExcel.Cells(RowIndex + 1, xColumnCount)
            ' Underscores turn back into spaces, reversing the renaming done when reading, so
            ' "Unit_Price" is shown as "Unit Price".
            If DC.Caption.Length = 0 Then
                myRange.Value(Missing.Value) = DC.ColumnName.Replace("_", " ")
            Else
                myRange.Value(Missing.Value) = DC.Caption.Replace("_", " ")
            End If

            If mColumnHeadingAlignments.ContainsKey(DC.Ordinal + 1) Then
                myRange.HorizontalAlignment = mColumnHeadingAlignments(DC.Ordinal + 1)
            End If

            ' The heading row number is RowIndex + 1, so row numbers in the lock list are sheet
            ' rows that include any header entries.
            If mColumnsToLock.Contains(DC.ColumnName) OrElse mRowNumsToLock.Contains(RowIndex + 1) Then
                'DO NOT LOCK THE COLUMNS - ALL IS ALLOWED UNDER THIS SECTION
                myRange.Validation.Add(Excel.XlDVType.xlValidateCustom, Excel.XlDVAlertStyle.xlValidAlertStop, Excel.XlFormatConditionOperator.xlEqual, DC.ColumnName)
            End If

            If mHeadingBottomBorders Then
                myRange.Borders(Excel.XlBordersIndex.xlEdgeBottom).Weight = Excel.XlBorderWeight.xlThin
            End If
            If Not myRange Is Nothing Then
                ReleaseComObject(myRange)
            End If
        Next

        Dim iProgress As Integer
        Dim sValue As String

        For Each DR In dt.Rows
            If Not mPB Is Nothing Then
                ' Computed before RowIndex advances, so with no header entries and 4 rows the
                ' values are 0, 25, 50 and 75. The bar is only set while the value is below its
                ' Maximum.
                iProgress = CInt((RowIndex / dt.Rows.Count) * 100)
                If iProgress < mPB.Maximum Then mPB.Value = iProgress
            End If
            RowIndex += 1
            xColumnCount = 0

            For Each DC In dt.Columns
                xColumnCount += 1
                sValue = DR(DC.ColumnName).ToString
                Dim myRange As Excel.Range = mExcel.Cells(RowIndex + 1, xColumnCount)

                If mDefaultFormatText Then
                    myRange.NumberFormat = "@"
                End If


                ' Checked after the text default, so a format given here wins for that column.
                If mFormats.ContainsKey(xColumnCount) Then
                    myRange.NumberFormat = mFormats(xColumnCount)
                End If

                myRange.Value(Missing.Value) = sValue
                If Formulas.ContainsKey(xColumnCount) Then
                    Dim strFormula As String = Formulas(xColumnCount)
                    ' On the first data row below a single heading row, RowIndex is 1, so
                    ' "=A{RowIndex}*2" becomes "=A2*2".
                    strFormula = strFormula.Replace("{RowIndex}", (RowIndex + 1).ToString)
                    myRange.Formula = strFormula
                End If

                If mColumnsToLock.Contains(DC.ColumnName) OrElse mRowNumsToLock.Contains(RowIndex + 1) Then
                    'DO NOT LOCK THE COLUMNS - ALL IS ALLOWED UNDER THIS SECTION
                    If myRange.Value(Missing.Value) Is Nothing OrElse myRange.Value(Missing.Value).Gettype.Name <> GetType(Double).Name Then
                        myRange.Validation.Add(Excel.XlDVType.xlValidateCustom, Excel.XlDVAlertStyle.xlValidAlertStop, Excel.XlFormatConditionOperator.xlEqual, sValue)
                    Else
                        myRange.Validation.Add(Excel.XlDVType.xlValidateDecimal, Excel.XlDVAlertStyle.xlValidAlertStop, Excel.XlFormatConditionOperator.xlEqual, myRange.Value(Missing.Value))
                    End If
                End If

                If Not myRange Is Nothing Then
                    ReleaseComObject(myRange)
                End If

            Next

        Next

        ' Column widths are fitted once, after all values are written.
        WorkSheet.Columns.AutoFit()

    End Sub
End Class
