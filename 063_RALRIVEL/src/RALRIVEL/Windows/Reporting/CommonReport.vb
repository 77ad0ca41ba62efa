' Exports a report's first data table to an Excel workbook through Office automation on a
' background progress worker, and supplies file-output settings with a save dialog for Excel
' files. The DataSet overload forwards to the Object overload, as the shared DataTable overload
' also does, and the Object overload builds a TTXReportDefinition and passes it to the definition
' overload. The definition overload asks for an output path if none is set, then runs
' GenerateExcelReport on a BackgroundReportProgressWorker with the definition as its argument.
' GenerateExcelReport writes a heading block on each sheet, copies rows in batches through
' recordsets, starts a new sheet when a sheet's row limit is reached, applies column formats and
' saves a copy before Excel is closed. FileOutputSettings keeps a destination path that its save
' dialog can replace, and ExcelOutputSettings fills in the Excel extension, filter and format.
Option Explicit On

Imports RALRIVEL.Reporting
Imports RALRIVEL.Common
Imports System.ComponentModel
Imports System.Data
Imports Microsoft.Office.Interop


Namespace WIC.Windows.Reporting

    Public Class ExportToExcel

        ''' <summary>
        ''' Rows sent per recordset copy; a sheet's rows are split into chunks of at most this size,
        ''' with cancellation checked around each chunk.
        ''' </summary>
        Const MaxRowsPerBatch As Integer = 10000
        ''' <summary>
        ''' Rows 1 to 6 hold the title block and the column captions, so data starts at row 7 and
        ''' this many rows are taken off each sheet's row limit.
        ''' </summary>
        Const HeaderRows As Integer = 6


#Region " Fields "
        ''' <summary>
        ''' The SaveAsExcel overloads take parameters with these same names, which shadow these
        ''' fields inside those methods.
        ''' </summary>
        Private mReportData As DataSet
        Private mStaffMemberName As String
        Private mReportname As String
        Private mReportID As String
        Private mReportSettingLayout As Excel.XlOrientation

        Private mReportFields As ArrayList
        Private mDateRange As String
        Private mReportLocation As String
#End Region
#Region " Properties "
        Public Property ReportFields() As ArrayList
            Get
                Return mReportFields
            End Get
            Set(value As ArrayList)
                mReportFields = value
            End Set
        End Property

        Public Property ReportData() As DataSet
            Get
                Return mReportData
            End Get
            Set(value As DataSet)
                mReportData = value
            End Set
        End Property

        Public Property StaffMemberName() As String
            Get
                Return mStaffMemberName
            End Get
            Set(value As String)
                mStaffMemberName = value
            End Set
        End Property

        Public Property ReportID() As String
            Get
                Return mReportID
            End Get
            Set(value As String)
                mReportID = value
            End Set
        End Property

        Public Property DateRange() As String
            Get
                Return mDateRange
            End Get
            Set(value As String)
                mDateRange = value
            End Set
        End Property

        Public Property ReportLocation() As String
            Get
                Return mReportLocation
            End Get
            Set(value As String)
                mReportLocation = value
            End Set
        End Property

        Public Property Reportname() As String
            Get
                Return mReportname
            End Get
            Set(value As String)
                mReportname = value
            End Set
        End Property

#End Region

#Region " Constructor "

        ''' <summary>
        ''' Starts every string property as an empty string rather than Nothing; ReportFields and
        ''' ReportData stay Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.new()

            mReportLocation = ""
            mDateRange = ""
            mReportID = ""
            mStaffMemberName = ""
            mReportname = ""
        End Sub
#End Region


        'NOTE: THIS ASSUMES ONLY ONE SET OF COLHEADERS WITHOUT ANY SUBREPORTS - NOT SURE
        'HOW THIS WORKS FROM COGNOES DID NOT FIND ANY REFERENCE TO THIS ELSEWHERE IN SUBVERSION
        Public Sub SaveAsExcel(ByVal mReportData As DataSet, ByVal mReportname As String, ByVal mReportID As String, ByVal mReportSettingLayout As excel.XlPageOrientation, colHeaders As ArrayList, ByVal mReportLocation As String, mUserName As String,
                               Optional ByVal colFormatArrayList As ArrayList = Nothing, Optional ByVal mDateRange As String = "", Optional ByVal mReportPath As String = "", Optional ByVal mReportSubTitle As String = "")

            ' ArrayList.ToArray(GetType(String)) throws InvalidCastException if any element is not
            ' a String; a Nothing list becomes a Nothing array, which the next overload treats as
            ' having no field mappings.
            Dim colHeadersArray() As String
            Dim colFormatArray() As String

            If colHeaders Is Nothing Then colHeadersArray = Nothing Else colHeadersArray = colHeaders.ToArray(GetType(String))

            If colFormatArrayList Is Nothing Then colFormatArray = Nothing Else colFormatArray = colFormatArrayList.ToArray(GetType(String))

            ' Forwards to the Object overload, which builds the report definition; the caption and
            ' format arrays keep their pairing by index.
            SaveAsExcel(CType(mReportData, Object), mReportname, mReportID, mReportSettingLayout, colHeadersArray, mReportLocation, mUserName, colFormatArray, mDateRange, mReportPath, mReportSubTitle)

        End Sub

        Public Sub SaveAsExcel(ByVal mReportData As Object, ByVal mReportname As String, ByVal mReportID As String, ByVal mReportSettingLayout As Excel.XlPageOrientation,
                                mReportFields As String(), ByVal mReportLocation As String, ByVal mUserName As String,
                               colFormatArray() As String, Optional ByVal mDateRange As String = "", Optional ByVal mReportPath As String = "", Optional ByVal mReportSubTitle As String = "")

            ' Copies the loose arguments into a definition; mReportLocation becomes StateName,
            ' shown in the first title row, and mReportSubTitle becomes SubName.
            Dim ReportDefinition As New TTXReportDefinition
            ReportDefinition.ID = mReportID
            ReportDefinition.Data = mReportData
            ReportDefinition.Name = mReportname
            ReportDefinition.Period = mDateRange
            ReportDefinition.OutputPath = mReportPath
            ReportDefinition.StateName = mReportLocation
            ReportDefinition.SubName = mReportSubTitle
            ReportDefinition.UserName = mUserName


            ' Only xlLandscape maps to Landscape; xlPortrait and any other value give Portrait.
            Select Case mReportSettingLayout
                Case Excel.XlPageOrientation.xlLandscape
                    ReportDefinition.PaperOrientation = PaperOrientation.Landscape
                Case Else
                    ReportDefinition.PaperOrientation = PaperOrientation.Portrait
            End Select

            ' Pairs each caption with the format at the same index; the loop stops at the shorter
            ' array, so extra captions or formats are dropped, and if either array is Nothing the
            ' mapping list stays empty and no captions or formats are written.
            Dim fieldList As New List(Of TTXFieldMapping)
            If Not mReportFields Is Nothing AndAlso Not colFormatArray Is Nothing Then
                Dim fmap As TTXFieldMapping
                Dim i As Integer = 0
                Do While i < mReportFields.Length AndAlso i < colFormatArray.Length
                    fmap = New TTXFieldMapping
                    fmap.Caption = mReportFields(i)
                    ' A format entry is read as a prefix, a comma, then the Excel number format;
                    ' only the text after the first comma is kept, so ',mm\/dd\/yyyy' gives
                    ' 'mm\/dd\/yyyy' and ',#,##0' gives '#,##0'. An entry with no comma leaves
                    ' Format at the mapping's default.
                    If colFormatArray(i).Contains(",") Then
                        fmap.Format = colFormatArray(i).Substring(colFormatArray(i).IndexOf(",") + 1)
                    End If
                    fieldList.Add(fmap)
                    i += 1
                Loop
            End If
            ReportDefinition.TTXTableMapping = New TTXTableMapping
            ReportDefinition.TTXTableMapping.TTXFieldMappings = fieldList.ToArray

            SaveAsExcel(ReportDefinition)

        End Sub

        ''' <summary>
        ''' Builds captions and formats from the table's own columns and forwards them, landscape by
        ''' default; reportTitle goes to the first title row (StateName), reportTitle2 to the report
        ''' name, reportTitle3 to the subtitle and reportTitle4 to the period.
        ''' </summary>
        Public Shared Sub SaveAsExcel(reportDataTable As DataTable, ByVal reportId As String, userName As String, ByVal reportTitle As String, ByVal reportTitle2 As String, Optional ByVal reportTitle3 As String = "", Optional ByVal reportTitle4 As String = "",
                                      Optional ByVal pageOrientation As Excel.XlPageOrientation = Excel.XlPageOrientation.xlLandscape, Optional ByVal savePath As String = "")
            Dim fieldList As New List(Of String)
            Dim fieldFormatList As New List(Of String)
            For Each column As DataColumn In reportDataTable.Columns
                fieldList.Add(column.Caption)
                ' DateTime columns get 'mm\/dd\/yyyy', whose escaped slashes stay literal in
                ' Excel; every other column gets an empty format. The leading comma fits the form
                ' the Object overload parses, so a non-date entry ',' yields an empty Format,
                ' which GenerateExcelReport then turns into text format '@'.
                Dim columnFormatString As String = CStr(IIf(column.DataType.Equals(GetType(DateTime)), "mm\/dd\/yyyy", String.Empty))
                fieldFormatList.Add("," & columnFormatString)
            Next

            ' A new instance is needed because the export overloads are instance methods; no
            ' reference to it is kept here.
            Dim exporter As New WIC.Windows.Reporting.ExportToExcel()
            exporter.SaveAsExcel(reportDataTable, reportTitle2, reportId, pageOrientation, fieldList.ToArray, reportTitle, userName, fieldFormatList.ToArray(), reportTitle4, savePath, reportTitle3)
        End Sub


        Public Sub SaveAsExcel(ReportDefinition As TTXReportDefinition)
            Dim bgw As BackgroundProgressWorker = Nothing

            ' With no OutputPath a file name is requested through OfficeAutomation; if the path is
            ' still empty, nothing is exported and no worker starts.
            If String.IsNullOrEmpty(ReportDefinition.OutputPath) Then ReportDefinition.OutputPath = OfficeAutomation.GetExcelSaveAsFileName
            If String.IsNullOrEmpty(ReportDefinition.OutputPath) Then Exit Sub

            ' ProcessData is wired before RunWorker, so GenerateExcelReport receives the
            ' definition as e.Argument and the worker as sender.
            bgw = New BackgroundReportProgressWorker(ReportDefinition.ShowProgressDialog)
            AddHandler bgw.ProcessData, AddressOf GenerateExcelReport
            bgw.RunWorker(ReportDefinition)

        End Sub

        ''' <summary>
        ''' Runs as the worker's ProcessData handler and does all Excel work; the file is written
        ''' only by SaveCopyAs at the very end, so any early exit, cancellation or exception leaves
        ''' no new file while the Finally block still closes Excel.
        ''' </summary>
        Private Sub GenerateExcelReport(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
            Dim bgw As BackgroundReportProgressWorker = Nothing
            Dim xlApp As Excel.Application = Nothing
            Dim xlWB As Excel.Workbook = Nothing                ' Workbook currently active
            Dim xlWBSheet As Excel.Worksheet = Nothing          ' Worksheet to activate at end of processing
            Dim xlWS As Excel.Worksheet = Nothing               ' Current worksheet with data worksheet
            Dim xlHdrRng As Excel.Range = Nothing
            Dim xlDtaRng As Excel.Range = Nothing

            Try
                Dim ReportDefinition As TTXReportDefinition = CType(e.Argument, TTXReportDefinition)
                ' CheckPath throws when the target folder is missing, before Excel is started; an
                ' existing file at the path is deleted so SaveCopyAs later writes a fresh file.
                CheckPath(ReportDefinition.OutputPath)
                If IO.File.Exists(ReportDefinition.OutputPath) Then IO.File.Delete(ReportDefinition.OutputPath)

                ' A sender of any other type leaves bgw Nothing, and then progress, labels and
                ' cancellation checks are all skipped.
                If TypeOf sender Is BackgroundReportProgressWorker Then bgw = CType(sender, BackgroundReportProgressWorker)
                xlApp = OfficeAutomation.CreateExcel(False, False)

                ' GetExtension includes the dot, so '.XLSX' is the form that matches; .xls and
                ' every other extension choose xlWorkbookNormal, and this format also sets the
                ' per-sheet row limit below.
                Dim extension As String = IO.Path.GetExtension(ReportDefinition.OutputPath).ToUpper
                If extension = "XLSX" OrElse extension = ".XLSX" Then
                    xlApp.DefaultSaveFormat = Excel.XlFileFormat.xlOpenXMLWorkbook
                Else
                    xlApp.DefaultSaveFormat = Excel.XlFileFormat.xlWorkbookNormal
                End If

                Dim mReportData As DataTable = Nothing
                ' Normalises the data to a DataSet: a DataSet is used as is, a DataTable is
                ' wrapped, and any other object goes through TTXReportDefinition.Object2DataSet.
                If ReportDefinition.Data IsNot Nothing Then
                    Dim Ds As DataSet = Nothing
                    If TypeOf ReportDefinition.Data Is DataSet Then
                        Ds = CType(ReportDefinition.Data, DataSet)
                    ElseIf TypeOf ReportDefinition.Data Is DataTable Then
                        Ds = New DataSet
                        ' The table is copied because a DataTable can belong to only one DataSet;
                        ' adding the copy leaves the caller's table and its DataSet untouched.
                        Ds.Tables.Add(CType(ReportDefinition.Data, DataTable).Copy)
                    Else
                        Ds = TTXReportDefinition.Object2DataSet(ReportDefinition.Data)
                    End If

                    ' Only the first table is exported; a Nothing result or a DataSet with no
                    ' tables ends the export at the next line with no file written.
                    If Not Ds Is Nothing AndAlso Ds.Tables.Count > 0 Then mReportData = Ds.Tables(0)
                End If

                If mReportData Is Nothing Then Exit Sub


                Dim iCurrentDataRow As Integer = 0
                ' Data rows per sheet: the format's row limit minus the six heading rows; a limit
                ' of 65,536, for example, leaves 65,530 data rows, and a larger table spills onto
                ' further sheets.
                Dim imeRows As Integer = OfficeAutomation.GetExcelMaximumRows(CType(xlApp.DefaultSaveFormat, Excel.XlFileFormat)) - HeaderRows

                ' Taken once so every sheet shows the same run date and time.
                Dim dtNow As DateTime = Now

                If bgw IsNot Nothing Then
                    bgw.SetLabel(BackgroundReportProgressWorker.LabelTextEnum.OutputMessage)
                    ' Progress spans the table's row count; SetProgress is the callback that
                    ' reports it while rows are converted.
                    bgw.SetProgressRange(0, mReportData.Rows.Count)
                End If


                ' Each pass fills one sheet; the body runs at least once, so an empty table still
                ' yields one sheet with headings, which is saved.
                Do
                    If xlWB Is Nothing Then
                        xlWB = CType(xlApp.Workbooks.Add, Excel.Workbook)

                        ' Excel's sheet collection is 1-based, so deleting from Count - 1 down to
                        ' 1 removes all but the last sheet, and counting downward keeps the
                        ' indices still to be visited valid.
                        For WS As Integer = xlWB.Worksheets.Count - 1 To 1 Step -1
                            'NOTE: CHECK NOT ALLOWED BY CURRENT PARAMTERS YOU BY RALRIVEL_Excel NAMESPACE 
                            xlWB.Worksheets(WS).Delete()
                        Next

                        ' The remaining sheet becomes the first data sheet and is kept in
                        ' xlWBSheet so it can be selected before saving.
                        xlWS = CType(xlApp.ActiveSheet, Excel.Worksheet)
                        xlWS.Columns.AutoFit()
                        xlWS.Name = "Sheet " & xlWB.Worksheets.Count.ToString("#,##0")

                        xlWBSheet = xlWS
                    Else
                        ' Later sheets are inserted after the current one and named by the running
                        ' count, e.g. 'Sheet 2'; the '#,##0' format adds a group separator once
                        ' the count reaches 1,000.
                        xlWS = CType(xlWB.Worksheets.Add(After:=xlWS), Excel.Worksheet)
                        xlWS.Columns.AutoFit()
                        xlWS.Name = "Sheet " & xlWB.Worksheets.Count.ToString("#,##0")
                    End If

                    ' Fixed heading block on every sheet: ID and user name in column A, run date
                    ' and time in column L, and merged, centred title rows across C to K.
                    xlWS.Range("A1").Value = ReportDefinition.ID
                    xlWS.Range("A2").Value = ReportDefinition.UserName
                    xlWS.Range("L1").Value = "Run Date: " & dtNow.ToString("MM/dd/yyyy")
                    xlWS.Range("L2").Value = "Run Time: " & Format(dtNow, "h:mm:ss tt")

                    xlHdrRng = xlWS.Range("C1", "K1")
                    xlHdrRng.Merge()
                    xlHdrRng.HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                    xlHdrRng.Value = ReportDefinition.StateName

                    xlHdrRng = xlWS.Range("C2", "K2")
                    xlHdrRng.Merge()
                    xlHdrRng.HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                    xlHdrRng.Value = ReportDefinition.Name

                    ' Row 3 holds the subtitle when there is one, and row 4 then holds the period;
                    ' without a subtitle the period moves up to row 3, and an empty period leaves
                    ' its row blank. Row 5 is always empty.
                    If String.IsNullOrEmpty(ReportDefinition.SubName) Then
                        If Not String.IsNullOrEmpty(ReportDefinition.Period) Then
                            xlHdrRng = xlWS.Range("C3", "K3")
                            xlHdrRng.Merge()
                            xlHdrRng.HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                            xlHdrRng.Value = ReportDefinition.Period
                        End If
                    Else
                        xlHdrRng = xlWS.Range("C3", "K3")
                        xlHdrRng.Merge()
                        xlHdrRng.HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                        xlHdrRng.Value = ReportDefinition.SubName
                        If Not String.IsNullOrEmpty(ReportDefinition.Period) Then
                            xlHdrRng = xlWS.Range("C4", "K4")
                            xlHdrRng.Merge()
                            xlHdrRng.HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                            xlHdrRng.Value = ReportDefinition.Period
                        End If
                    End If

                    ' Captions go in row 6 from column A rightward, one per field mapping, each
                    ' underlined with a thin bottom border.
                    For iFld As Integer = 0 To ReportDefinition.FieldMappingCount - 1
                        xlHdrRng = xlWS.Range("A6").Offset(0, iFld)
                        xlHdrRng.Value = ReportDefinition.TTXTableMapping.TTXFieldMappings(iFld).Caption
                        With xlHdrRng.Borders(Excel.XlBordersIndex.xlEdgeBottom)
                            .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                            .ColorIndex = Microsoft.Office.Interop.Excel.Constants.xlAutomatic
                            .TintAndShade = 0
                            .Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin
                        End With
                    Next


                    ' Rows for this sheet: the smaller of the sheet's capacity and the rows still
                    ' unwritten.
                    Dim iMaxRows = Math.Min(imeRows, mReportData.Rows.Count - iCurrentDataRow)

                    ' Splits the sheet's rows into chunks; for 25,000 rows the chunks start at 0,
                    ' 10,000 and 20,000 with sizes 10,000, 10,000 and 5,000, written from Excel
                    ' rows 7, 10,007 and 20,007.
                    For batch As Integer = 0 To iMaxRows - 1 Step maxRowsPerBatch
                        Dim iBatchSize As Integer = Math.Min(iMaxRows - batch, maxRowsPerBatch)

                        Dim varData = Nothing
                        Try
                            If bgw IsNot Nothing Then
                                ' Leaving here on cancellation passes through both Finally blocks,
                                ' so the recordset is released and Excel closed, and no file is
                                ' saved.
                                If bgw.CancellationPending Then Exit Sub
                            End If

                            ' Converts the rows from iCurrentDataRow + batch onward into a
                            ' recordset, passing sender so SetProgress can reach the worker; a
                            ' Nothing result ends the export without saving.
                            varData = RecordSetTranslator.ToRecordset(mReportData, iCurrentDataRow + batch, iBatchSize, AddressOf SetProgress, New Object() {sender})

                            If varData Is Nothing Then Exit Sub

                            Dim iRowExcel As Integer = batch + HeaderRows + 1  ' Header Row Offset
                            Dim iColumnExcel As Integer = 1

                            ' CopyFromRecordset writes at most iBatchSize rows and the table's
                            ' column count into the block that starts at column A of the chunk's
                            ' first row.
                            xlWS.Range(xlWS.Cells(iRowExcel, iColumnExcel), xlWS.Cells(iRowExcel + iBatchSize - 1, iColumnExcel + mReportData.Columns.Count)).CopyFromRecordset(varData, iBatchSize, mReportData.Columns.Count)
                            If bgw IsNot Nothing Then
                                If bgw.CancellationPending Then Exit Sub
                            End If
                        Finally
                            If Not varData Is Nothing AndAlso System.Runtime.InteropServices.Marshal.IsComObject(varData) Then
                                ' Released in Finally so each batch's recordset is freed even when
                                ' cancellation or an error leaves the method; a recordset that is no COM object (the stand-in) has nothing to release.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(varData)
                                varData = Nothing
                            End If
                        End Try
                    Next

                    ' Advances the table position by this sheet's rows; the loop ends once every
                    ' row is written, otherwise the next pass adds another sheet.
                    iCurrentDataRow += iMaxRows

                    ' set data formats


                    For iFld As Integer = 0 To ReportDefinition.FieldMappingCount - 1
                        ' Formats are applied per mapped column over the sheet's full data height,
                        ' rows 6 through imeRows + 6, whatever the sheet's actual row count; an
                        ' empty format becomes '@', Excel's text format.
                        Dim format As String = ReportDefinition.TTXTableMapping.TTXFieldMappings(iFld).Format
                        Dim textAlignment = ReportDefinition.TTXTableMapping.TTXFieldMappings(iFld).TextAlignment

                        If String.IsNullOrEmpty(format) Then format = "@"

                        xlDtaRng = xlWS.Range(xlWS.Cells(6, iFld + 1), xlWS.Cells(imeRows + 6, iFld + 1))


                        xlDtaRng.NumberFormat = format
                        ' The horizontal part of ContentAlignment sets horizontal alignment here
                        ' and its vertical part sets vertical alignment below; TopRight, for
                        ' example, gives right and top. Any value outside the nine named cases
                        ' leaves Excel's alignment unchanged.
                        Select Case textAlignment
                            Case Drawing.ContentAlignment.BottomLeft, Drawing.ContentAlignment.MiddleLeft, Drawing.ContentAlignment.TopLeft
                                xlDtaRng.HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                            Case Drawing.ContentAlignment.BottomCenter, Drawing.ContentAlignment.MiddleCenter, Drawing.ContentAlignment.TopCenter
                                xlDtaRng.HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                            Case Drawing.ContentAlignment.BottomRight, Drawing.ContentAlignment.MiddleRight, Drawing.ContentAlignment.TopRight
                                xlDtaRng.HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                        End Select

                        Select Case textAlignment
                            Case Drawing.ContentAlignment.BottomCenter, Drawing.ContentAlignment.BottomLeft, Drawing.ContentAlignment.BottomRight
                                xlDtaRng.VerticalAlignment = Excel.XlVAlign.xlVAlignBottom
                            Case Drawing.ContentAlignment.MiddleCenter, Drawing.ContentAlignment.MiddleLeft, Drawing.ContentAlignment.MiddleRight
                                xlDtaRng.VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
                            Case Drawing.ContentAlignment.TopCenter, Drawing.ContentAlignment.TopLeft, Drawing.ContentAlignment.TopRight
                                xlDtaRng.VerticalAlignment = Excel.XlVAlign.xlVAlignTop
                        End Select
                    Next
                Loop Until iCurrentDataRow >= mReportData.Rows.Count

                ' xlWBSheet is set on the first pass, so it is present whenever the loop has run;
                ' the first sheet is selected before the copy is written.
                If xlWBSheet IsNot Nothing Then
                    xlWBSheet.Select()
                    If bgw IsNot Nothing Then bgw.SetLabel(BackgroundReportProgressWorker.LabelTextEnum.OutputAction)
                    xlWB.SaveCopyAs(ReportDefinition.OutputPath)
                End If

            Finally
                ' Runs on every exit, normal, early or by exception, so the Excel instance started
                ' above is always closed.
                OfficeAutomation.CloseExcel(xlApp)
            End Try

        End Sub

        ''' <summary>
        ''' Callback handed to RecordSetTranslator.ToRecordset: Args(0) carries the sender from
        ''' GenerateExcelReport, and when that is a BackgroundReportProgressWorker the worker's own
        ''' SetProgress result is returned; with no worker it returns True.
        ''' </summary>
        Private Function SetProgress(Value As Integer, Args() As Object) As Boolean
            If Not Args Is Nothing AndAlso Args.Length > 0 AndAlso TypeOf Args(0) Is BackgroundReportProgressWorker Then
                Dim bgw As BackgroundReportProgressWorker = CType(Args(0), BackgroundReportProgressWorker)
                Return bgw.SetProgress(Value, 1)
            End If

            Return True
        End Function


        ''' <summary>
        ''' Checks only the folder part, everything before the last directory separator; for
        ''' C:\Reports\out.xlsx it checks C:\Reports. A path with no separator, such as a bare file
        ''' name, throws as an invalid path, and a missing folder throws DirectoryNotFoundException
        ''' naming it.
        ''' </summary>
        Public Sub CheckPath(filePath As String)
            Dim dLastSeparator As Integer = filePath.LastIndexOf(System.IO.Path.DirectorySeparatorChar)
            If dLastSeparator <> -1 Then
                Dim strPath As String = filePath.Substring(0, filePath.LastIndexOf(System.IO.Path.DirectorySeparatorChar))
                If Not System.IO.Directory.Exists(strPath) Then
                    Throw New System.IO.DirectoryNotFoundException("Directory Not Found; " & strPath)
                End If
            Else
                Throw New System.IO.DirectoryNotFoundException("Invalid Path; " & filePath)
            End If
        End Sub

    End Class

    ''' <summary>
    ''' Supplies the Excel values that FileOutputSettings.ShowSaveDialog reads: .xlsx as default
    ''' extension, a filter listing .xlsx and .xls files first, and XLSX as the reported format.
    ''' </summary>
    Public Class ExcelOutputSettings
        Inherits FileOutputSettings

        Protected Overrides ReadOnly Property DialogFileFilter As String
            Get
                Return "Excel files (*.xlsx;*.xls)|*.xlsx;*.xls|All files (*.*)|*.*"
            End Get
        End Property

        Protected Overrides ReadOnly Property FileExtension As String
            Get
                Return ".xlsx"
            End Get
        End Property

        Public Overrides ReadOnly Property OutputFileFormat As OutputFileFormat
            Get
                Return OutputFileFormat.XLSX
            End Get
        End Property

        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(destinationPath As String)
            MyBase.New(destinationPath)
        End Sub

    End Class

    ''' <summary>
    ''' Output settings for a file destination; OutputDestination is always File, and subclasses
    ''' provide the format, extension and dialog filter.
    ''' </summary>
    Public MustInherit Class FileOutputSettings
        Inherits OutputSettings
        Implements IFileOutputSettings

        Private m_DestinationPath As String

        Public MustOverride ReadOnly Property OutputFileFormat As OutputFileFormat Implements IFileOutputSettings.OutputFileFormat
        Protected MustOverride ReadOnly Property FileExtension As String
        Protected MustOverride ReadOnly Property DialogFileFilter As String

        Public Property DestinationPath As String Implements IFileOutputSettings.DestinationPath
            Get
                Return m_DestinationPath
            End Get
            Set(value As String)
                m_DestinationPath = value
            End Set
        End Property

        Public Overrides ReadOnly Property OutputDestination As OutputDestination
            Get
                Return OutputDestination.File
            End Get
        End Property

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' The base parameterless constructor runs implicitly here; the path is stored for the save
        ''' dialog to start from.
        ''' </summary>
        Public Sub New(destinationPath As String)
            m_DestinationPath = destinationPath
        End Sub

        ''' <summary>
        ''' Opens a Save As dialog seeded from DestinationPath, with its folder as starting
        ''' directory and its file name as default; only OK replaces DestinationPath with the chosen
        ''' name, so Cancel keeps the old value, and the dialog result is returned for the caller to
        ''' act on.
        ''' </summary>
        Public Function ShowSaveDialog() As System.Windows.Forms.DialogResult Implements IFileOutputSettings.ShowSaveDialog
            Dim res As System.Windows.Forms.DialogResult
            Dim fileDialog As New System.Windows.Forms.SaveFileDialog
            fileDialog.AddExtension = True
            fileDialog.CreatePrompt = False
            fileDialog.DefaultExt = FileExtension
            fileDialog.Filter = DialogFileFilter
            fileDialog.FilterIndex = 1
            ' No overwrite or create prompts are shown, so choosing an existing file is accepted
            ' without asking.
            fileDialog.OverwritePrompt = False
            fileDialog.ShowHelp = False
            fileDialog.Title = "Save As"
            fileDialog.ValidateNames = True
            
            fileDialog.FileName = IO.Path.GetFileName(DestinationPath)
            fileDialog.InitialDirectory = IO.Path.GetDirectoryName(DestinationPath)
            
            res = fileDialog.ShowDialog
            If res = System.Windows.Forms.DialogResult.OK Then DestinationPath = fileDialog.FileName
            ' Disposed only after the result and the chosen file name have been read.
            fileDialog.Dispose()

            Return res
        End Function

    End Class

End Namespace
