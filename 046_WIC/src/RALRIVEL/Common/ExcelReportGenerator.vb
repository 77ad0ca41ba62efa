' Builds an Excel workbook report with Excel automation inside a background worker pipeline. Each
' stage override puts a status message in e.Result before it calls the base stage, and
' OnBeforeProcessData copies an optional template from SourcePath to DestinationPath. Report code
' then calls Open, ImportData, FormatRange, RemoveSheet and Save against the shared Excel
' application, workbook and worksheet fields. Those properties read as Nothing once cancellation
' is pending. ImportData turns each DataTable into an in-memory ADO recordset, pastes it, and
' reports percentage progress against TotalRows. A cancellation or exception runs Quit, which
' closes Excel and deletes the destination file.
Option Explicit On

#Region " Imports "

Imports System.Drawing

Imports Microsoft.Office.Interop

#End Region

Namespace WIC.Common

    <CLSCompliant(False)> _
    Public Class ExcelReportGenerator

        Inherits BackgroundWorker

#Region " Class Level Declarations "

        Private mDataSet As DataSet = Nothing
        Private mDestinationPath As String
        Private mDisplay As Boolean = True
        Private mEndDate As DateTime

        ''' <summary>
        ''' Excel instance owned by this object. It is created on the first read of Application and
        ''' let go by Quit, or by setting Visible to True.
        ''' </summary>
        Private WithEvents mApplication As Excel.Application
        Private mReportHeading As String
        Private mReportTitle As String
        ''' <summary>
        ''' Kept as Object so that Nothing marks a run date not yet taken; RunDate fills it once.
        ''' </summary>
        Private mRunDate As Object

        Private mSourcePath As String
        Private mStartDate As DateTime
        Private mUserName As String

        Private WithEvents mWindow As Excel.Window = Nothing
        Private WithEvents mWorkbook As Excel.Workbook = Nothing
        Private WithEvents mWorksheet As Excel.Worksheet = Nothing

        Private mTrackChanges As Boolean = False


        ''' <summary>
        ''' Rows copied so far across all ImportData calls; divided by mTotalRows it gives the
        ''' progress percentage.
        ''' </summary>
        Private mProcessedRows As Integer
        Private mTotalRows As Integer
        ''' <summary>
        ''' Requested visibility, used when the Excel instance is created and returned by Visible
        ''' while no instance exists.
        ''' </summary>
        Private mVisible As Boolean

        Private mTitleFont As Font
        Private mHeadingFont As Font
        Private mDataFont As Font

#End Region

#Region " Properties "

        ''' <summary>
        ''' Created on the first read and reused afterwards; the values match the data entries of
        ''' FontDefinitions (10 point regular).
        ''' </summary>
        Public ReadOnly Property DataFont() As Font
            Get
                If mDataFont Is Nothing Then
                    mDataFont = New Font("Times New Roman", 10, FontStyle.Regular)
                End If
                Return mDataFont
            End Get
        End Property

        Public Property DataSet() As DataSet
            Get
                Return mDataSet
            End Get
            Set(ByVal Value As DataSet)
                mDataSet = Value
            End Set
        End Property

        Public ReadOnly Property DateRange() As String
            Get
                ' Both dates use the month/day/year pattern and are joined by a spaced hyphen.
                Return Format(StartDate, "MM/dd/yyyy") + " - " + Format(EndDate, "MM/dd/yyyy")
            End Get
        End Property

        ''' <summary>
        ''' Where the report is written. Open, OnBeforeProcessData and Quit all delete any existing
        ''' file at this path, so it must not point at anything worth keeping.
        ''' </summary>
        Public Property DestinationPath() As String
            Get
                Return mDestinationPath
            End Get
            Set(ByVal Value As String)
                mDestinationPath = Value
            End Set
        End Property

        Private ReadOnly Property Display() As Boolean
            Get
                Return mDisplay
            End Get

        End Property

        Public Property EndDate() As Date
            Get
                Return mEndDate
            End Get
            Set(ByVal Value As Date)
                mEndDate = Value
            End Set
        End Property

        Public ReadOnly Property Application() As Excel.Application
            Get
                ' Creates Excel on the first read, hidden or shown according to mVisible. While
                ' cancellation is pending it returns Nothing even when an instance exists, so
                ' callers such as Open stop early.
                If mApplication Is Nothing AndAlso Not CancellationPending Then
                    mApplication = OfficeAutomation.CreateExcel(mVisible, False)
                Else
                    If CancellationPending Then
                        Return Nothing
                    End If
                End If

                Return mApplication
            End Get
        End Property

        Public ReadOnly Property HeadingFont() As Font
            Get
                If mHeadingFont Is Nothing Then
                    mHeadingFont = New Font("Times New Roman", 10, FontStyle.Regular)
                End If
                Return mHeadingFont
            End Get
        End Property

        Private Property ProcessedRows() As Integer
            Get
                Return mProcessedRows
            End Get
            Set(ByVal Value As Integer)
                mProcessedRows = Value
            End Set
        End Property

        Public Property ReportHeading() As String
            Get
                Return mReportHeading
            End Get
            Set(ByVal Value As String)
                mReportHeading = Value
            End Set
        End Property

        Public Property ReportTitle() As String
            Get
                Return mReportTitle
            End Get
            Set(ByVal Value As String)
                mReportTitle = Value
            End Set
        End Property

        Public ReadOnly Property RunDate() As Date
            Get
                ' The first read captures the current time and later reads return that same
                ' moment, so every place in a report shows one run time.
                If mRunDate Is Nothing Then
                    mRunDate = Now()
                End If
                Return CDate(mRunDate)
            End Get
        End Property

        ''' <summary>
        ''' Path of an optional template workbook. When the file exists it is copied to
        ''' DestinationPath and the copy is opened, never the template itself.
        ''' </summary>
        Public Property SourcePath() As String
            Get
                Return mSourcePath
            End Get
            Set(ByVal Value As String)
                mSourcePath = Value
            End Set
        End Property

        Public Property StartDate() As DateTime
            Get
                Return mStartDate
            End Get
            Set(ByVal Value As DateTime)
                mStartDate = Value
            End Set
        End Property

        Public ReadOnly Property TitleFont() As Font
            Get
                If mTitleFont Is Nothing Then
                    mTitleFont = New Font("Times New Roman", 12, FontStyle.Bold)
                End If
                Return mTitleFont
            End Get
        End Property

        Public Property TotalRows() As Integer
            Get
                Return mTotalRows
            End Get
            Set(ByVal Value As Integer)
                ' A positive total restarts ProcessedRows at zero, so set this once, to the row
                ' count of every table the run will import, before the first ImportData; zero or a
                ' negative value leaves the counter as it is.
                mTotalRows = Value
                If mTotalRows > 0 Then
                    ProcessedRows = 0
                End If

            End Set
        End Property

        Public Property UserName() As String
            Get
                Return mUserName
            End Get
            Set(ByVal Value As String)
                mUserName = Value
            End Set
        End Property

        Public Property Window() As Excel.Window
            Get
                ' The Window, Workbook and Worksheet getters all return Nothing while cancellation
                ' is pending, so calling code cannot keep working on a cancelled report.
                If CancellationPending Then
                    Return Nothing
                Else
                    Return mWindow
                End If
            End Get
            Set(ByVal ReportWindow As Excel.Window)
                mWindow = ReportWindow
            End Set
        End Property

        Public Property Workbook() As Excel.Workbook
            Get
                If CancellationPending Then
                    Return Nothing
                End If

                Return mWorkbook
            End Get
            Set(ByVal ReportWorkbook As Excel.Workbook)
                mWorkbook = ReportWorkbook
            End Set
        End Property

        Public Property Worksheet() As Excel.Worksheet
            Get
                If CancellationPending Then
                    Return Nothing
                End If

                Return mWorksheet
            End Get
            Set(ByVal ReportWorksheet As Excel.Worksheet)
                mWorksheet = ReportWorksheet

                ' Resets every cell of the new sheet to the General number format by selecting all
                ' its cells and formatting the active window's selection. This needs mApplication
                ' to exist and the sheet to be the one shown in that window.
                If mWorksheet IsNot Nothing Then
                    mWorksheet.Cells.Select()
                    mApplication.ActiveWindow.Selection.NumberFormat = Constants.DEFAULT_CELL_FORMAT
                End If

            End Set
        End Property

        Public Property Visible() As Boolean
            Get
                ' Reads the live flag from Excel when an instance exists, otherwise the stored
                ' request.
                If mApplication IsNot Nothing Then
                    Return mApplication.Visible
                Else
                    Return mVisible
                End If

            End Get
            Set(ByVal Value As Boolean)
                mVisible = Value

                If mApplication IsNot Nothing Then
                    mApplication.Visible = mVisible
                    ' Alerts and events follow visibility, so a hidden instance raises no dialogs
                    ' and runs no event macros while the report is built.
                    mApplication.DisplayAlerts = mVisible
                    mApplication.EnableEvents = mVisible

                    ' Once shown, the report is handed to the user. The COM reference is released
                    ' and the field cleared, so Quit will not close that Excel, and a later read
                    ' of Application starts a new instance.
                    If mVisible Then
                        System.Runtime.InteropServices.Marshal.ReleaseComObject(mApplication)
                        mApplication = Nothing
                    End If
                End If

            End Set
        End Property

#End Region

#Region " Private Constant Definitions "

        ''' <summary>
        ''' Status texts placed in e.Result by the stage overrides, plus the number format applied
        ''' to new worksheets.
        ''' </summary>
        Private Class Constants

            Public Const BEFORE_RETRIEVING_DATA As String = "Retrieving report data..."
            Public Const RETRIEVING_DATA As String = "Retrieving report data..."
            Public Const AFTER_RETRIEVING_DATA As String = "Completed retrieval of report data..."
            Public Const BEFORE_PROCESS_DATA As String = "Creating the report..."
            Public Const PROCESS_DATA As String = "Populating the report with data..."
            Public Const AFTER_PROCESS_DATA As String = "Completed the report..."
            Public Const DISPLAYING_REPORT As String = "Displaying the report..."
            Public Const DEFAULT_CELL_FORMAT As String = "General"

        End Class

        ''' <summary>
        ''' Font name, size and style for each report area; the font properties above build the same
        ''' values from literals.
        ''' </summary>
        Private Class FontDefinitions

            Public Const TitleFont As String = "Times New Roman"
            Public Const TitleFontSize As Integer = 12
            Public Const TitleFontStyle As FontStyle = FontStyle.Bold
            Public Const HeadingFont As String = "Times New Roman"
            Public Const HeadingFontSize As Integer = 10
            Public Const HeadingFontStyle As FontStyle = FontStyle.Regular
            Public Const DataFont As String = "Times New Roman"
            Public Const DataFontSize As Integer = 10
            Public Const DataFontStyle As FontStyle = FontStyle.Regular

        End Class

#End Region

#Region " Public Sub New "

        ''' <summary>
        ''' Cancellations and errors raised by the base worker both end in Quit, which closes Excel
        ''' and removes the partial output file.
        ''' </summary>
        Public Sub New()

            ' Register for the RunWorkerCancelled event
            AddHandler RunWorkerCancelled, AddressOf OnRunWorkerCancelled

            ' Register for the OnExceptionOccured event
            AddHandler ExceptionOccured, AddressOf OnExceptionOccured

        End Sub

#End Region

#Region " Protected Methods (Overridden) "

        Protected Overrides Sub OnBeforeRetrieveData(ByVal e As System.ComponentModel.DoWorkEventArgs)

            ' Each stage override sets a status text in e.Result and then runs the base stage; any
            ' exception goes to HandleException and does not leave the worker.
            Try
                e.Result = Constants.BEFORE_RETRIEVING_DATA
                MyBase.OnBeforeRetrieveData(e)
            Catch exp As Exception
                HandleException(exp)
            End Try

        End Sub

        Protected Overrides Sub OnRetrieveData(ByVal e As System.ComponentModel.DoWorkEventArgs)

            Try
                e.Result = Constants.RETRIEVING_DATA
                MyBase.OnRetrieveData(e)
            Catch exp As Exception
                HandleException(exp)
            End Try

        End Sub

        Protected Overrides Sub OnAfterRetrieveData(ByVal e As System.ComponentModel.DoWorkEventArgs)

            Try
                e.Result = Constants.AFTER_RETRIEVING_DATA
                MyBase.OnAfterRetrieveData(e)
            Catch exp As Exception
                HandleException(exp)
            End Try

        End Sub

        Protected Overrides Sub OnBeforeProcessData(ByVal e As System.ComponentModel.DoWorkEventArgs)

            Try
                ' The destination is removed first because File.Copy will not overwrite an
                ' existing file. Without a template at SourcePath the destination stays absent,
                ' and Open later starts a blank workbook.
                If IO.File.Exists(DestinationPath) Then
                    IO.File.Delete(DestinationPath)
                End If

                If IO.File.Exists(SourcePath) Then
                    IO.File.Copy(SourcePath, DestinationPath)
                End If

                e.Result = Constants.BEFORE_PROCESS_DATA
                MyBase.OnBeforeProcessData(e)
            Catch exp As Exception
                HandleException(exp)
            End Try

        End Sub

        Protected Overrides Sub OnProcessData(ByVal e As System.ComponentModel.DoWorkEventArgs)

            Try
                ' The status moves to the completed text only when the base stage returns
                ' normally; after an exception e.Result still holds PROCESS_DATA.
                e.Result = Constants.PROCESS_DATA
                MyBase.OnProcessData(e)
                e.Result = Constants.AFTER_PROCESS_DATA
            Catch exp As Exception
                HandleException(exp)
            End Try

        End Sub

        Protected Overrides Sub OnAfterProcessData(ByVal e As System.ComponentModel.DoWorkEventArgs)

            Try
                e.Result = Constants.AFTER_PROCESS_DATA
                MyBase.OnAfterProcessData(e)
            Catch exp As Exception
                HandleException(exp)
            End Try

        End Sub

        ''' <summary>
        ''' Handler for RunWorkerCancelled registered in the constructor; it closes Excel and
        ''' deletes the destination file.
        ''' </summary>
        Public Sub OnRunWorkerCancelled()

            Try

                Quit()

            Finally

            End Try

        End Sub

        ''' <summary>
        ''' Handler for ExceptionOccured; the error itself is not inspected, it only ends the Excel
        ''' session the same way a cancellation does.
        ''' </summary>
        Public Sub OnExceptionOccured(ByVal sender As Object, ByVal ex As Exception)

            Try
                Quit()
            Finally

            End Try

        End Sub

#End Region

#Region " Protected Methods (General) "

        ''' <summary>
        ''' Opens the report workbook. It repeats the delete-and-copy of OnBeforeProcessData so it
        ''' also works on its own, and it opens the copy at DestinationPath. Without a readable
        ''' template it adds a new blank workbook, which has no file path until Save. It returns
        ''' quietly when Application is Nothing, that is, while cancellation is pending.
        ''' </summary>
        Protected Sub Open()

            If Application Is Nothing Then
                Return
            End If

            If IO.File.Exists(DestinationPath) Then
                IO.File.Delete(DestinationPath)
            End If

            If Not SourcePath Is Nothing AndAlso IO.File.Exists(SourcePath) Then
                IO.File.Copy(SourcePath, DestinationPath)

                Workbook = Application.Workbooks.Open(DestinationPath)

            Else
                Workbook = Application.Workbooks.Add()
            End If

        End Sub

        ''' <summary>
        ''' Maps a column's .NET type to an ADO field type number by comparing the full type name.
        ''' For example, Int32 gives adInteger (3) and Decimal gives adCurrency (6). Any type not
        ''' listed, such as Guid or Byte[], falls back to adVarChar (200), just like String.
        ''' </summary>
        Private Function TranslateToRecordsetType(ByVal columnType As Type) As Integer
            Dim adoConstant As Integer

            Dim tmpType As String = columnType.UnderlyingSystemType.ToString

            Select Case tmpType


                Case Is = "System.Boolean"
                    adoConstant = CInt(DataTypeEnum.adBoolean)
                    Exit Select

                Case Is = "System.Byte"

                    adoConstant = CInt(DataTypeEnum.adUnsignedTinyInt)
                    Exit Select

                Case Is = "System.Char"
                    adoConstant = CInt(DataTypeEnum.adChar)
                    Exit Select

                Case Is = "System.DateTime"
                    adoConstant = CInt(DataTypeEnum.adDate)
                    Exit Select

                Case Is = "System.Decimal"
                    adoConstant = CInt(DataTypeEnum.adCurrency)
                    Exit Select

                Case Is = "System.Double"
                    adoConstant = CInt(DataTypeEnum.adDouble)
                    Exit Select

                Case Is = "System.Int16"
                    adoConstant = CInt(DataTypeEnum.adSmallInt)
                    Exit Select

                Case Is = "System.Int32"
                    adoConstant = CInt(DataTypeEnum.adInteger)
                    Exit Select

                Case Is = "System.Int64"
                    adoConstant = CInt(DataTypeEnum.adBigInt)
                    Exit Select

                Case Is = "System.SByte"
                    adoConstant = CInt(DataTypeEnum.adTinyInt)
                    Exit Select

                Case Is = "System.Single"
                    adoConstant = CInt(DataTypeEnum.adSingle)
                    Exit Select

                Case Is = "System.UInt16"
                    adoConstant = CInt(DataTypeEnum.adUnsignedSmallInt)
                    Exit Select

                Case Is = "System.UInt32"
                    adoConstant = CInt(DataTypeEnum.adUnsignedInt)
                    Exit Select

                Case Is = "System.UInt64"
                    adoConstant = CInt(DataTypeEnum.adUnsignedBigInt)
                    Exit Select

                Case Is = "System.String"
                    adoConstant = CInt(DataTypeEnum.adVarChar)
                    Exit Select
                Case Else
                    adoConstant = CInt(DataTypeEnum.adVarChar)

            End Select

            Return adoConstant

        End Function

        ''' <summary>
        ''' Copies a DataTable into an in-memory ADO recordset created late-bound. Fields are
        ''' appended in column order, sized by the column's MaxLength, and marked nullable when
        ''' AllowDBNull is set. The recordset is opened with no source or connection, then one
        ''' record is added per row, copying values by column ordinal. It also advances
        ''' ProcessedRows and reports progress, so TotalRows must already hold the run's total.
        ''' </summary>
        Private Function ConvertToRecordset(
            ByRef inTable As DataTable) As Object

            Dim dolCount As Double
            Dim dolPosition As Double
            Dim objFields As Object
            Dim objRecordset As Object
            Dim objRowField As Object

            objRecordset = CreateObject("ADODB.Recordset")

            objRecordset.CursorLocation = CursorLocationEnum.adUseClient
            objFields = objRecordset.Fields

            For Each objNewRecordField As DataColumn In inTable.Columns
                objFields.Append(objNewRecordField.ColumnName, TranslateToRecordsetType(objNewRecordField.DataType), objNewRecordField.MaxLength, _
                                 CType(If(objNewRecordField.AllowDBNull, FieldAttributeEnum.adFldIsNullable, FieldAttributeEnum.adFldUnspecified), FieldAttributeEnum), Nothing)
            Next

            ' Open the recordset.
            objRecordset.Open(, , CursorTypeEnum.adOpenStatic, _
                              LockTypeEnum.adLockOptimistic, 0)

            ' Progress is reported only when the whole percentage changes. With TotalRows 200 and
            ' ProcessedRows 49, Floor(24.5) gives 24. After the 50th row it is 25, which differs,
            ' so ReportProgress(25) fires and 25 becomes the new baseline; with 200 rows a report
            ' goes out about every second row.
            dolPosition = Math.Floor(100.0 * ProcessedRows / TotalRows)
            dolCount = dolPosition

            For Each objNewRow As DataRow In inTable.Rows

                objRecordset.AddNew(, )

                For intCount As Integer = 0 To inTable.Columns.Count - 1

                    objRowField = objFields(intCount)
                    objRowField.Value = objNewRow.Item(intCount)
                Next intCount

                ProcessedRows += 1

                dolPosition = Math.Floor(100.0 * ProcessedRows / TotalRows)
                If dolCount <> dolPosition Then
                    ReportProgress(CInt(dolPosition), Constants.PROCESS_DATA)
                    dolCount = dolPosition
                End If

            Next

            ' MoveFirst is skipped for an empty table, where there is no record to move to.
            ' Otherwise the cursor goes back to the first record so CopyFromRecordset starts from
            ' the top.
            If inTable.Rows.Count > 0 Then
                objRecordset.MoveFirst()
            End If

            Return objRecordset

        End Function

        ''' <summary>
        ''' Pastes a DataTable into the current worksheet with its first value at row iTopRow,
        ''' column iLeftColumn; column names are not written, as CopyFromRecordset copies only data.
        ''' Failures, including Worksheet reading as Nothing during cancellation, are passed to
        ''' HandleException.
        ''' </summary>
        Protected Sub ImportData(
            ByRef dtData As DataTable,
            ByVal iTopRow As Integer,
            ByVal iLeftColumn As Integer)

            Dim objRS As Object = Nothing

            Try

                objRS = ConvertToRecordset(dtData)

                With Worksheet

                    ' The target range spans one row and one column more than the data, but
                    ' CopyFromRecordset is limited to the table's row and column counts. For
                    ' example, 3 rows and 2 columns at (2, 1) give the range A2:C5, and the data
                    ' fills A2:B4.
                    Dim rngResult As Excel.Range = .Range( _
                        .Cells(iTopRow, iLeftColumn), _
                        .Cells(iTopRow + dtData.Rows.Count, iLeftColumn + dtData.Columns.Count))

                    rngResult.CopyFromRecordset( _
                        objRS, _
                        dtData.Rows.Count, _
                        dtData.Columns.Count)

                End With


                mTrackChanges = False
            Catch ex As Exception
                HandleException(ex)
            Finally
                objRS = Nothing
            End Try

        End Sub

        ''' <summary>
        ''' Deletes a sheet by name through the active window's selection. The name must exist in
        ''' the active workbook, and Excel may ask for confirmation when DisplayAlerts is on, as it
        ''' is for a visible instance.
        ''' </summary>
        Protected Sub RemoveSheet(ByVal sSheetName As String)

            Application.Sheets(sSheetName).Select()

            Application.ActiveWindow.SelectedSheets.Delete()

        End Sub

        Protected Sub Save()

            ' With no destination, the workbook is saved in place, which is the template copy or a
            ' new workbook. A workbook already open at the destination is saved in place as well.
            If DestinationPath Is Nothing OrElse String.Equals(Workbook.FullName, IO.Path.GetFullPath(DestinationPath), StringComparison.OrdinalIgnoreCase) Then
                Workbook.Save()
            Else
                ' An existing file at the destination is deleted before SaveAs so Excel does not
                ' stop on an overwrite question. A .XLS extension, in any letter case, saves in
                ' the Excel 97-2003 format; any other extension keeps Excel's default format.
                If IO.File.Exists(DestinationPath) Then
                    IO.File.Delete(DestinationPath)

                    If IO.Path.GetExtension(DestinationPath).ToUpper = ".XLS" Then
                        Workbook.SaveAs(DestinationPath, Excel.XlFileFormat.xlExcel8, , , , , Excel.XlSaveAsAccessMode.xlNoChange)
                    Else
                        Workbook.SaveAs(DestinationPath, , , , , , Excel.XlSaveAsAccessMode.xlNoChange)
                    End If


                Else
                    If Not DestinationPath Is Nothing Then

                        If IO.Path.GetExtension(DestinationPath).ToUpper = ".XLS" Then
                            Workbook.SaveAs(DestinationPath, Excel.XlFileFormat.xlExcel8, , , , , Excel.XlSaveAsAccessMode.xlNoChange)
                        Else
                            Workbook.SaveAs(DestinationPath, , , , , , Excel.XlSaveAsAccessMode.xlNoChange)
                        End If


                    End If
                End If
            End If

        End Sub

        ''' <summary>
        ''' Ends the Excel session and discards the output. On Error Resume Next lets each step run
        ''' even if Excel has already gone away. The window, workbook and sheet fields are cleared
        ''' before Excel is closed, and the destination file is deleted last, so calling Quit after
        ''' Save removes the saved report. It fits an abandoned run, as in the cancel and error
        ''' handlers.
        ''' </summary>
        Protected Sub Quit()

            Dim objApplication As Excel.Application

            On Error Resume Next

            If Not mApplication Is Nothing Then

                mWindow = Nothing
                mWorkbook = Nothing
                mWorksheet = Nothing

                objApplication = mApplication
                OfficeAutomation.CloseExcel(objApplication)
                mApplication = objApplication
                mApplication = Nothing

            End If

            If DestinationPath Is Nothing = False AndAlso IO.File.Exists(DestinationPath) Then
                IO.File.Delete(DestinationPath)

            End If

        End Sub

#End Region

#Region " Protected Methods "

        ''' <summary>
        ''' Applies layout, an optional font and an optional value to a range. Each Object parameter
        ''' acts only when it holds the expected type: Integer for Orientation, Boolean for
        ''' MergeCells and AutoFit, String for NumberFormat. Otherwise the range's current setting
        ''' is written back. Wrapping is always turned on, indent cleared and shrink-to-fit turned
        ''' off.
        ''' </summary>
        Protected Sub FormatRange(ByVal Range As Excel.Range, Optional ByVal Font As Font = Nothing, Optional ByVal Value As Object = Nothing, Optional ByVal MergeCells As Object = Nothing, Optional ByVal NumberFormat As Object = Nothing, Optional ByVal Orientation As Object = Nothing, Optional ByVal HorizontalAlignment As Excel.XlHAlign = Excel.XlHAlign.xlHAlignCenter, Optional ByVal VerticalAlignment As Excel.XlVAlign = Excel.XlVAlign.xlVAlignBottom, Optional ByVal AutoFit As Object = Nothing)

            ' Determine the current event handler state.
            Dim eh As Boolean = If(mApplication IsNot Nothing, mApplication.EnableEvents, False)

            ' Events are switched off while the range changes so no worksheet event code runs on
            ' each assignment; the saved state is put back at the end.
            If mApplication IsNot Nothing Then
                ' Turn off all event handlers.
                mApplication.EnableEvents = False
            End If

            With Range


                .HorizontalAlignment = HorizontalAlignment
                .VerticalAlignment = VerticalAlignment
                .WrapText = True
                .Orientation = If(TypeOf (Orientation) Is Integer, CType(Orientation, Integer), .Orientation)
                .IndentLevel = 0
                .ShrinkToFit = False
                .ReadingOrder = Excel.Constants.xlContext
                .MergeCells = If(TypeOf (MergeCells) Is Boolean, CType(MergeCells, Boolean), .MergeCells)
                .NumberFormat = If(TypeOf (NumberFormat) Is String, CType(NumberFormat, String), .NumberFormat)
                ' The value goes through FormulaR1C1, so text starting with = is taken as a
                ' formula in R1C1 notation; Nothing and DBNull leave the cell content unchanged.
                .FormulaR1C1 = If(Value IsNot Nothing AndAlso Not TypeOf (Value) Is DBNull, Value, .FormulaR1C1)

            End With

            If Font IsNot Nothing Then

                With Range.Font

                    .Name = Font.Name
                    .Size = Font.Size
                    ' Excel's FontStyle takes a style name, so the Bold and Italic flags are
                    ' combined into Regular, Bold, Italic or Bold Italic; the flags are then also
                    ' set one by one.
                    .FontStyle = If(Font.Bold, If(Font.Italic, "Bold Italic", "Bold"), If(Font.Italic, "Italic", "Regular"))
                    .Bold = Font.Bold
                    .Italic = Font.Italic
                    .Underline = Font.Underline

                End With

            End If

            ' Only row heights are fitted, so wrapped text gets rows tall enough while column
            ' widths stay as they are.
            If TypeOf (AutoFit) Is Boolean AndAlso CBool(AutoFit) Then
                Range.Rows.AutoFit()
            End If

            If mApplication IsNot Nothing Then
                ' Restore former event handler state.
                mApplication.EnableEvents = eh
            End If

        End Sub

#End Region

#Region "  Private Enums "

        ''' <summary>
        ''' ADO constants declared here with the ADO type library's numbers, because the late-bound
        ''' recordset calls take plain numbers.
        ''' </summary>
        Private Enum CursorLocationEnum
            adUseClient = 3
            adUseNone = 1
            adUseServer = 2
        End Enum

        Private Enum CursorTypeEnum
            adOpenDynamic = 2
            adOpenForwardOnly = 0
            adOpenKeyset = 1
            adOpenStatic = 3
            adOpenUnspecified = -1
        End Enum

        Private Enum DataTypeEnum
            AdArray = &H2000
            adBigInt = 20
            adBinary = 128
            adBoolean = 11
            adBSTR = 8
            adChapter = 136
            adChar = 129
            adCurrency = 6
            adDate = 7
            adDBDate = 133
            adDBTime = 134
            adDBTimeStamp = 135
            adDecimal = 14
            adDouble = 5
            adEmpty = 0
            adError = 10
            adFileTime = 64
            adGUID = 72
            adIDispatch = 9
            adInteger = 3
            adIUnknown = 13
            adLongVarBinary = 205
            adLongVarChar = 201
            adLongVarWChar = 203
            adNumeric = 131
            adPropVariant = 138
            adSingle = 4
            adSmallInt = 2
            adTinyInt = 16
            adUnsignedBigInt = 21
            adUnsignedInt = 19
            adUnsignedSmallInt = 18
            adUnsignedTinyInt = 17
            adUserDefined = 132
            adVarBinary = 204
            adVarChar = 200
            adVariant = 12
            adVarNumeric = 139
            adVarWChar = 202
            adWChar = 130

        End Enum

        ''' <summary>
        ''' ConvertToRecordset gives adFldUnspecified (-1) to columns that disallow nulls and
        ''' adFldIsNullable (&amp;H20) to the others.
        ''' </summary>
        Private Enum FieldAttributeEnum
            adFldCacheDeferred = &H1000
            adFldFixed = &H10
            adFldIsChapter = &H2000
            adFldIsCollection = &H40000
            adFldKeyColumn = &H8000
            adFldIsDefaultStream = &H20000
            adFldIsNullable = &H20
            adFldIsRowURL = &H10000
            adFldLong = &H80
            adFldMayBeNull = &H40
            adFldMayDefer = &H2
            adFldNegativeScale = &H4000
            adFldRowID = &H100
            adFldRowVersion = &H200
            adFldUnknownUpdatable = &H8
            adFldUnspecified = -1
            adFldUpdatable = &H4
        End Enum

        Private Enum LockTypeEnum
            adLockBatchOptimistic = 4
            adLockOptimistic = 3
            adLockPessimistic = 2
            adLockReadOnly = 1
            adLockUnspecified = -1
        End Enum


#End Region

    End Class

End Namespace
