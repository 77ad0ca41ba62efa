' Builds an Excel workbook of benefits-redeemed records, with one worksheet per stamp number or
' vendor, by overriding the staged hooks of ExcelReportGenerator that run on a BackgroundWorker.
' The before-retrieve hook checks the heading text and the retrieve hook fills DataSet from the
' vendor service agent. The after-retrieve hook requires both the detail and summary tables, the
' process hook lays out the sheets, and the after-process hook saves. Each hook cancels the work
' and hands any exception to HandleException instead of letting it escape. PopulateSheets groups
' detail rows, copies the Template sheet for each group, writes headings, imports detail columns A
' to J and summary columns from K, then formats them. The nested classes HeadingRanges, DataRanges
' and Formats describe one fixed layout that all these steps must agree on.
Imports WIC.Common
Imports WIC.ServiceAgents
Imports Excel = Microsoft.Office.Interop.Excel

<CLSCompliant(False)> Public Class ExcelVendorBenefitsRedeemed
    Inherits ExcelReportGenerator

#Region "Properties"

    ''' <summary>
    ''' Stamp number sent to the service query in OnRetrieveData. It is also copied, with TradeName
    ''' and VendorID, into the placeholder row built when the query returns no detail rows.
    ''' </summary>
    Public Property StampNumber() As String
        Get
            Return mStampNumber
        End Get
        Set(ByVal Value As String)
            mStampNumber = Value
        End Set
    End Property
    Private mStampNumber As String

    ''' <summary>
    ''' Read only by SpoofData, so it appears on a sheet only in the empty-report case; otherwise
    ''' the trade name comes from each data row.
    ''' </summary>
    Public Property TradeName() As String
        Get
            Return mTradeName
        End Get
        Set(ByVal Value As String)
            mTradeName = Value
        End Set
    End Property
    Private mTradeName As String

    ''' <summary>
    ''' Like TradeName, used only for the placeholder sheet and never passed to the service query.
    ''' </summary>
    Public Property VendorID() As String
        Get
            Return mVendorID
        End Get
        Set(ByVal Value As String)
            mVendorID = Value
        End Set
    End Property
    Private mVendorID As String

#End Region

#Region "Overrides"

    Protected Overrides Sub OnBeforeRetrieveData(ByVal e As System.ComponentModel.DoWorkEventArgs)
        Try

            ' All four heading values must be non-blank, and whitespace-only text counts as
            ' missing. The first missing value decides the message.
            If ReportHeading Is Nothing OrElse ReportHeading.Trim.Length = 0 Then
                Throw New ArgumentNullException("ReportHeading", Constants.NO_REPORTHEADING)
            ElseIf ReportTitle Is Nothing OrElse ReportTitle.Trim.Length = 0 Then
                Throw New ArgumentNullException("ReportTitle", Constants.NO_REPORTTITLE)
            ElseIf DateRange Is Nothing OrElse DateRange.Trim.Length = 0 Then
                Throw New ArgumentNullException("DateRange", Constants.NO_DATERANGE)
            ElseIf UserName Is Nothing OrElse UserName.Trim.Length = 0 Then
                Throw New ArgumentNullException("UserName", Constants.NO_USERNAME)
            End If

            ' The base hook runs only when every check passes.
            MyBase.OnBeforeRetrieveData(e)

        Catch ex As Exception
            ' Cancelling marks the background work as stopped, and HandleException reports the
            ' error instead of rethrowing it.
            e.Cancel = True
            Me.HandleException(ex)
        End Try
    End Sub

    Protected Overrides Sub OnRetrieveData(ByVal e As System.ComponentModel.DoWorkEventArgs)
        Try
            ' Cancellation is switched off while the service call is in flight, so the user cannot
            ' cancel mid-query.
            Me.WorkerSupportsCancellation = False

            ' The result replaces DataSet wholesale. Only the stamp number and the StartDate to
            ' EndDate range are passed, so VendorID and TradeName play no part in what is fetched.
            DataSet = ServiceAgents.Instance.VendorServicesAgent.VendorReportBenefitsRedeemed( _
                     Nothing, _
                     mStampNumber, _
                     StartDate, _
                     EndDate, _
                     False)

            'The data has been received and will be processed. Setting this to
            'True will allow the user to cancel the BackgroundWorker Process
            Me.WorkerSupportsCancellation = True

            MyBase.OnRetrieveData(e)
        Catch ex As Exception
            ' If the service call throws, the re-enable above is skipped and cancellation stays
            ' off.
            e.Cancel = True
            MyBase.HandleException(ex)
        End Try
    End Sub

    Protected Overrides Sub OnAfterRetrieveData(ByVal e As System.ComponentModel.DoWorkEventArgs)
        Try
            ' PopulateSheets reads both tables by name without further checks, so their presence
            ' is enforced here. An empty detail table still passes and is handled by the
            ' placeholder branch there.
            If DataSet Is Nothing Then
                Throw New ArgumentNullException("DataSet", Constants.NO_REPORT_DATA)
            ElseIf Not DataSet.Tables.Contains(Constants.DataTable) Then
                Throw New ArgumentNullException("DataSet", Constants.NO_FOODINSTRUMENT_DATA)
            ElseIf Not DataSet.Tables.Contains(Constants.SummaryTable) Then
                Throw New ArgumentNullException("DataSet", Constants.NO_DISTRIBUTIONITEM_DATA)
            End If

            MyBase.OnAfterRetrieveData(e)
        Catch ex As Exception
            e.Cancel = True
            Me.HandleException(ex)
        End Try
    End Sub

    Protected Overrides Sub OnProcessData(ByVal e As System.ComponentModel.DoWorkEventArgs)
        Try
            ' Any exception from sheet building, such as a detail row with neither vendor ID nor
            ' stamp number, lands in this handler and cancels the run.
            PopulateSheets()

            MyBase.OnProcessData(e)
        Catch ex As Exception
            e.Cancel = True
            Me.HandleException(ex)
        End Try
    End Sub

    Protected Overrides Sub OnAfterProcessData(ByVal e As System.ComponentModel.DoWorkEventArgs)

        Try
            ' Writes the finished workbook; a failure here cancels the work like the other hooks.
            Save()
        Catch ex As Exception
            e.Cancel = True
            Me.HandleException(ex)
        End Try

    End Sub

#End Region

#Region "Data Ranges"
    ''' <summary>
    ''' Cell addresses for the fixed heading layout. Rows 1 to 3 hold report-level text, rows 5 and
    ''' 6 the vendor captions and values, and row 8 the detail column captions in A to J. Rows 4 and
    ''' 7 are spacers, and data starts on row 9.
    ''' </summary>
    Private Class HeadingRanges
        Public Const ReportHeading As String = "C1:H1"
        Public Const RunDate As String = "J1"

        Public Const UserName As String = "A2:C2"
        Public Const ReportTitle As String = "D2:G2"
        Public Const RunTime As String = "J2"

        Public Const DateRange As String = "D3:G3"

        Public Const TRADENAME As String = "A5"
        Public Const VENDORID As String = "A6"
        Public Const STAMPNUMBER As String = "D6"

        Public Const TRADENAMEDATA As String = "B5:E5"
        Public Const VENDORIDDATA As String = "B6"
        Public Const STAMPNUMBERDATA As String = "E6"

        Private Const DATAROW As String = "8"
        ''' <summary>
        ''' The detail caption cells A8 to J8 must stay in the same order as the DataRanges column
        ''' numbers 1 to 10 and the detail table's column order, because data is imported by
        ''' position.
        ''' </summary>
        Public Const SERIALNO As String = "A8"
        Public Const STATEWICID As String = "B8"
        Public Const HOUSEHOLDID As String = "C8"
        Public Const ISSUEDDATE As String = "D8"
        Public Const FIRSTUSEDATE As String = "E8"
        Public Const PAIDDATE As String = "F8"
        Public Const PAIDAMT As String = "G8"
        Public Const OBLIGATIONAMT As String = "H8"
        Public Const AGENCYID As String = "I8"
        Public Const SERVICESITEID As String = "J8"

        Public Const HEADINGSPACERROW1 As String = "4"
        Public Const HEADINGSPACERROW2 As String = "7"

        Public Const DATAROW1 As String = "9"

        ''' <summary>
        ''' Selecting column K before freezing keeps columns A to J fixed when scrolling right.
        ''' </summary>
        Public Const VERTICAL_FREEZEPANE As String = "K:K"
        Public Const HORIZONTAL_FREEZEPANE As String = "9:9"

        ''' <summary>
        ''' Describes the summary heading block in rows 1 to 8 from column 11 (K), which
        ''' PopulateSummaryHeadings builds with matching literal values.
        ''' </summary>
        Public Const SummaryHeadingColumnStart As Integer = 11
        Public Const SummaryHeadingRowStart As Integer = 1
        Public Const SummaryHeadingRowEnd As Integer = 8
    End Class
    ''' <summary>
    ''' 1-based Excel column numbers for the detail block, with data starting on row 9 just under
    ''' the caption row. SUMMARY_DATA is column K, where the summary table import begins.
    ''' </summary>
    Private Class DataRanges
        Public Const DataStart As Integer = 9

        Public Const SERIALNO As Integer = 1
        Public Const STATEWICID As Integer = 2
        Public Const HOUSEHOLDID As Integer = 3
        Public Const ISSUEDDATE As Integer = 4
        Public Const FIRSTUSEDATE As Integer = 5
        Public Const PAIDDATE As Integer = 6
        Public Const PAIDAMT As Integer = 7
        Public Const OBLIGATIONAMT As Integer = 8
        Public Const AGENCYID As Integer = 9
        Public Const SERVICESITEID As Integer = 10

        Public Const SUMMARY_DATA As Integer = 11
    End Class

#End Region

#Region "Formats"
    ''' <summary>
    ''' Excel number-format codes applied per column by PopulateHeadingData, FormatData and
    ''' FormatSummary.
    ''' </summary>
    Private Class Formats
        ''' <summary>
        ''' The text format keeps the vendor ID and stamp number heading values as given, including
        ''' leading zeros.
        ''' </summary>
        Public Const Text As String = "@"

        Public Const RunDate As String = "mm/dd/yyyy;@"
        Public Const RunTime As String = "hh:mm:ss AM/PM"
        ''' <summary>
        ''' Zero-padded to eight digits, so 1234 shows as 00001234.
        ''' </summary>
        Public Const SERIALNO As String = "00000000"
        Public Const STATEWICID As String = "00000000"
        Public Const HOUSEHOLDID As String = "00000000"
        Public Const ISSUEDDATE As String = "mm/dd/yyyy;@"
        Public Const FIRSTUSEDATE As String = "mm/dd/yyyy;@"
        Public Const PAIDDATE As String = "mm/dd/yyyy;@"
        ''' <summary>
        ''' Currency with two decimals, so 1234.5 displays as $1,234.50.
        ''' </summary>
        Public Const PAIDAMT As String = "$#,##0.00"
        Public Const OBLIGATIONAMT As String = "$#,##0.00"
        ''' <summary>
        ''' Padded to three digits, so 7 shows as 007.
        ''' </summary>
        Public Const AGENCYID As String = "000"
        Public Const SERVICESITEID As String = "000"

        ''' <summary>
        ''' Summary counts show with thousands separators and no decimals, so 12345 shows as 12,345.
        ''' </summary>
        Public Const SUMMARY_DATA As String = "#,##0"
    End Class
#End Region

#Region "Constants"
    ''' <summary>
    ''' Table and column names here must match what the vendor service returns. Column names are
    ''' compared in upper case in PopulateSummaryHeadings.
    ''' </summary>
    Private Class Constants
        Public Const DataTable As String = "BenefitsRedeemed"
        Public Const SummaryTable As String = "BenefitsRedeemedSummary"

        Public Const NO_REPORT_DATA As String = "There is no data to generate this report."
        Public Const NO_FOODINSTRUMENT_DATA As String = "There is no food instrument item data to generate this report."
        Public Const NO_DISTRIBUTIONITEM_DATA As String = "There is no distribution item data to generate this report."
        Public Const NO_REPORTHEADING As String = "There is not a report heading to generate this report."
        Public Const NO_REPORTTITLE As String = "There is not a report title to generate this report."
        Public Const NO_DATERANGE As String = "There is not a date range to generate this report."
        Public Const NO_USERNAME As String = "There is not a user name to generate this report."
        Public Const NO_VENDORID_OR_STAMPNUMBER As String = "Results from database has records which do not have a valid Vendor ID or Stamp Number."

        Public Const FORMATTING_HEADING As String = "Formatting the headings..."
        Public Const FORMATTING_DATA As String = "Formatting the data..."

        ''' <summary>
        ''' Name of the sheet that every report sheet is copied from; it is removed once all sheets
        ''' exist.
        ''' </summary>
        Public Const TEMPLATESHEET As String = "Template"

        Public Const VENDORID As String = "VENDORID"
        Public Const TRADENAME As String = "TRADENAME"
        Public Const STAMPNUMBER As String = "STAMPNUMBER"
        Public Const SERIALNO As String = "SERIALNO"
        Public Const STATEWICID As String = "STATEWICID"
        Public Const HOUSEHOLDID As String = "HOUSEHOLDID"
        Public Const ISSUEDDATE As String = "ISSUEDDATE"
        Public Const FIRSTUSEDATE As String = "FIRSTUSEDATE"
        Public Const PAIDDATE As String = "PAIDDATE"
        Public Const PAIDAMT As String = "PAIDAMT"
        Public Const OBLIGATIONAMT As String = "OBLIGATIONAMT"
        Public Const AGENCYID As String = "AGENCYID"
        Public Const SERVICESITEID As String = "SERVICESITEID"

        ''' <summary>
        ''' Key column excluded from both the detail import and the summary headings.
        ''' </summary>
        Public Const FOODINSTRUMENTID As String = "FOODINSTRUMENTID"
    End Class
#End Region

#Region "Methods"

    ''' <summary>
    ''' Builds a detached row from the detail table's schema (NewRow does not add it to the table)
    ''' that carries only the VendorID, StampNumber and TradeName properties. An empty result can
    ''' then still produce one headed sheet whose column captions come from the table.
    ''' </summary>
    Private Function SpoofData() As DataRow
        Dim oDataTable As DataTable = DataSet.Tables(Constants.DataTable)
        Dim oDataRow As DataRow = oDataTable.NewRow

        oDataRow.Item(Constants.VENDORID) = VendorID
        oDataRow.Item(Constants.STAMPNUMBER) = StampNumber
        oDataRow.Item(Constants.TRADENAME) = TradeName

        Return oDataRow
    End Function

    ''' <summary>
    ''' Copies the whole Template sheet to the clipboard, adds a new sheet, names it and pastes the
    ''' template into it. Does nothing when Application or the row is Nothing.
    ''' </summary>
    Private Sub CreateNewSheet(ByRef oRow As DataRow)
        If Not Me.Application Is Nothing AndAlso Not oRow Is Nothing Then
            Dim oTemplate As Microsoft.Office.Interop.Excel.Worksheet = Application.Sheets.Item(Constants.TEMPLATESHEET)

            oTemplate.Cells.Select()
            oTemplate.Cells.Copy()

            ' A count of one means only the template exists, so the first report sheet goes
            ' directly after it. Later sheets follow the current Worksheet, which keeps them in
            ' creation order.
            If Application.Sheets.Count = 1 Then
                Application.Sheets.Add(, oTemplate)
            Else
                Application.Sheets.Add(, Worksheet)
            End If

            ' Sheets.Add makes the new sheet active, so ActiveSheet is the sheet just added.
            Dim oNewSheet As Microsoft.Office.Interop.Excel.Worksheet = CType(Me.Application.ActiveSheet, Microsoft.Office.Interop.Excel.Worksheet)

            ' The stamp number takes priority as the sheet name, matching the filter
            ' PopulateSheets uses when both keys are present. Excel rejects a name already used in
            ' the workbook, and the resulting exception cancels the run through OnProcessData.
            If Not oRow.Item(Constants.STAMPNUMBER) Is System.DBNull.Value Then
                oNewSheet.Name = CStr(oRow.Item(Constants.STAMPNUMBER))
            Else
                oNewSheet.Name = CStr(oRow.Item(Constants.VENDORID))
            End If

            ' Pastes the clipboard copy of the template taken above, so nothing may use the
            ' clipboard between Copy and Paste.
            oNewSheet.Paste()

            ' Later heading, import and formatting calls act on these members, so they must point
            ' at the new sheet before PopulateHeadingData runs.
            Me.Worksheet = oNewSheet
            Me.Workbook = Application.ActiveWorkbook
            Me.Window = Application.ActiveWindow
        End If
    End Sub

    ''' <summary>
    ''' Writes the fixed heading block and detail captions onto the current Worksheet, taking vendor
    ''' values from oRow and captions from the columns of oRow's table. It then sets column width,
    ''' optional freeze panes and a landscape letter page setup. The whole method is skipped if
    ''' Worksheet is Nothing.
    ''' </summary>
    Private Sub PopulateHeadingData(ByRef oRow As DataRow, ByVal bInsertFreezePane As Boolean)
        If Not Worksheet Is Nothing Then

            Dim oExcelRange As Microsoft.Office.Interop.Excel.Range = Nothing

            oExcelRange = Worksheet.Range(HeadingRanges.ReportHeading)
            FormatRange(oExcelRange, TitleFont, ReportHeading, True)

            oExcelRange = Worksheet.Range(HeadingRanges.RunDate)
            FormatRange(oExcelRange, HeadingFont, RunDate, Nothing, Formats.RunDate, Nothing, Microsoft.Office.Interop.Excel.Constants.xlRight)

            oExcelRange = Worksheet.Range(HeadingRanges.UserName)
            FormatRange(oExcelRange, HeadingFont, UserName, Nothing, Nothing, Nothing, Microsoft.Office.Interop.Excel.Constants.xlLeft)

            oExcelRange = Worksheet.Range(HeadingRanges.ReportTitle)
            FormatRange(oExcelRange, TitleFont, ReportTitle, True)

            oExcelRange = Worksheet.Range(HeadingRanges.RunTime)
            ' The run-date and run-time cells both receive RunDate; only the number format
            ' differs, so one cell shows the date and the other the time.
            FormatRange(oExcelRange, HeadingFont, RunDate, Nothing, Formats.RunTime, Nothing, Microsoft.Office.Interop.Excel.Constants.xlRight)

            oExcelRange = Worksheet.Range(HeadingRanges.DateRange)
            FormatRange(oExcelRange, TitleFont, DateRange, True)

            oExcelRange = Worksheet.Range(HeadingRanges.TRADENAME)
            ' Captions come from DataColumn.Caption of the row's own table, which falls back to
            ' the column name when no caption was set.
            FormatRange(oExcelRange, HeadingFont, oRow.Table.Columns.Item(Constants.TRADENAME).Caption, Nothing, Nothing, Nothing, Microsoft.Office.Interop.Excel.Constants.xlLeft)

            oExcelRange = Worksheet.Range(HeadingRanges.VENDORID)
            FormatRange(oExcelRange, HeadingFont, oRow.Table.Columns.Item(Constants.VENDORID).Caption, Nothing, Nothing, Nothing, Microsoft.Office.Interop.Excel.Constants.xlLeft)

            oExcelRange = Worksheet.Range(HeadingRanges.STAMPNUMBER)
            FormatRange(oExcelRange, HeadingFont, oRow.Table.Columns.Item(Constants.STAMPNUMBER).Caption, Nothing, Nothing, Nothing, Microsoft.Office.Interop.Excel.Constants.xlLeft)

            oExcelRange = Worksheet.Range(HeadingRanges.TRADENAMEDATA)
            FormatRange(oExcelRange, HeadingFont, oRow.Item(Constants.TRADENAME), True, Nothing, Nothing, Microsoft.Office.Interop.Excel.Constants.xlLeft)

            oExcelRange = Worksheet.Range(HeadingRanges.VENDORIDDATA)
            FormatRange(oExcelRange, HeadingFont, oRow.Item(Constants.VENDORID), Nothing, Formats.Text, Nothing, Microsoft.Office.Interop.Excel.Constants.xlLeft)

            oExcelRange = Worksheet.Range(HeadingRanges.STAMPNUMBERDATA)
            FormatRange(oExcelRange, HeadingFont, oRow.Item(Constants.STAMPNUMBER), Nothing, Formats.Text, Nothing, Microsoft.Office.Interop.Excel.Constants.xlLeft)

            oExcelRange = Worksheet.Range(HeadingRanges.SERIALNO)
            FormatRange(oExcelRange, HeadingFont, oRow.Table.Columns.Item(Constants.SERIALNO).Caption, Nothing, Nothing, Nothing, Microsoft.Office.Interop.Excel.Constants.xlCenter)

            oExcelRange = Worksheet.Range(HeadingRanges.STATEWICID)
            FormatRange(oExcelRange, HeadingFont, oRow.Table.Columns.Item(Constants.STATEWICID).Caption, Nothing, Nothing, Nothing, Microsoft.Office.Interop.Excel.Constants.xlCenter)

            oExcelRange = Worksheet.Range(HeadingRanges.HOUSEHOLDID)
            FormatRange(oExcelRange, HeadingFont, oRow.Table.Columns.Item(Constants.HOUSEHOLDID).Caption, Nothing, Nothing, Nothing, Microsoft.Office.Interop.Excel.Constants.xlCenter)

            oExcelRange = Worksheet.Range(HeadingRanges.ISSUEDDATE)
            FormatRange(oExcelRange, HeadingFont, oRow.Table.Columns.Item(Constants.ISSUEDDATE).Caption, Nothing, Nothing, Nothing, Microsoft.Office.Interop.Excel.Constants.xlCenter)

            oExcelRange = Worksheet.Range(HeadingRanges.FIRSTUSEDATE)
            FormatRange(oExcelRange, HeadingFont, oRow.Table.Columns.Item(Constants.FIRSTUSEDATE).Caption, Nothing, Nothing, Nothing, Microsoft.Office.Interop.Excel.Constants.xlCenter, , True)

            oExcelRange = Worksheet.Range(HeadingRanges.PAIDDATE)
            FormatRange(oExcelRange, HeadingFont, oRow.Table.Columns.Item(Constants.PAIDDATE).Caption, Nothing, Nothing, Nothing, Microsoft.Office.Interop.Excel.Constants.xlCenter)

            oExcelRange = Worksheet.Range(HeadingRanges.PAIDAMT)
            FormatRange(oExcelRange, HeadingFont, oRow.Table.Columns.Item(Constants.PAIDAMT).Caption, Nothing, Nothing, Nothing, Microsoft.Office.Interop.Excel.Constants.xlCenter)

            oExcelRange = Worksheet.Range(HeadingRanges.OBLIGATIONAMT)
            FormatRange(oExcelRange, HeadingFont, oRow.Table.Columns.Item(Constants.OBLIGATIONAMT).Caption, Nothing, Nothing, Nothing, Microsoft.Office.Interop.Excel.Constants.xlCenter)

            oExcelRange = Worksheet.Range(HeadingRanges.AGENCYID)
            FormatRange(oExcelRange, HeadingFont, oRow.Table.Columns.Item(Constants.AGENCYID).Caption, Nothing, Nothing, Nothing, Microsoft.Office.Interop.Excel.Constants.xlCenter)

            oExcelRange = Worksheet.Range(HeadingRanges.SERVICESITEID)
            FormatRange(oExcelRange, HeadingFont, oRow.Table.Columns.Item(Constants.SERVICESITEID).Caption, Nothing, Nothing, Nothing, Microsoft.Office.Interop.Excel.Constants.xlCenter)

            ' Applying the width through a whole-sheet selection gives every column, including the
            ' summary columns from K onward, a width of 12.
            Worksheet.Cells.Select()
            Me.Application.Selection.ColumnWidth = 12

            If bInsertFreezePane Then
                ' Freezing is cleared first so that the new split comes from the column K
                ' selection rather than an earlier one.
                Me.Window.FreezePanes = False
                Worksheet.Columns(HeadingRanges.VERTICAL_FREEZEPANE).Select()
                Me.Window.FreezePanes = True
            End If

            With Me.Worksheet.PageSetup
                .LeftMargin = Application.InchesToPoints(0.25)
                .RightMargin = Application.InchesToPoints(0.25)
                .TopMargin = Application.InchesToPoints(0.75)
                .BottomMargin = Application.InchesToPoints(0.75)
                .HeaderMargin = Application.InchesToPoints(0.3)
                .FooterMargin = Application.InchesToPoints(0.3)
                .PrintHeadings = False
                .PrintGridlines = False
                .PrintComments = Excel.XlPrintLocation.xlPrintNoComments
                .CenterHorizontally = False
                .CenterVertically = False
                .Orientation = Microsoft.Office.Interop.Excel.Constants.xlLandscape
                .Draft = False
                .PaperSize = Excel.XlPaperSize.xlPaperLetter
                .FirstPageNumber = Microsoft.Office.Interop.Excel.Constants.xlAutomatic
                .Order = Excel.XlOrder.xlDownThenOver
                .BlackAndWhite = False
                .Zoom = 100
                .PrintErrors = Excel.XlPrintErrors.xlPrintErrorsDisplayed
                .OddAndEvenPagesHeaderFooter = False
                .DifferentFirstPageHeaderFooter = False
                .ScaleWithDocHeaderFooter = True
                .AlignMarginsHeaderFooter = True
            End With
        End If
    End Sub

    ''' <summary>
    ''' Writes one caption per non-key summary column into rows 1 to 8, starting at column 11 (K).
    ''' It then removes the key columns, and any column whose heading failed, from dtSummary so the
    ''' remaining columns line up with their headings when imported from K.
    ''' </summary>
    Private Sub PopulateSummaryHeadings(ByRef dtSummary As DataTable)
        'BenefitsRedeemedSummary  Categorized Benefits Headings offset by 3
        'FOODINSTRUMENTID
        'VENDORID
        'STAMPNUMBER
        If Not dtSummary Is Nothing Then
            ' ColumnIndex starts at ColumnStart - 1, which is column 11 (K).
            Const ColumnStart As Integer = 12

            Dim ColumnIndex As Integer = ColumnStart - 1
            Dim ProgressValue As Double
            Dim TempPercent As Double

            Dim arrColumns As List(Of DataColumn) = New List(Of DataColumn)

            ProgressValue = 0
            TempPercent = 0

            Me.ReportProgress(0, Constants.FORMATTING_HEADING)

            For Each oColumn As DataColumn In dtSummary.Columns
                Try

                    'Exclude the Unique Keys
                    Select Case oColumn.ColumnName.ToUpper
                        Case Constants.FOODINSTRUMENTID, Constants.VENDORID, Constants.STAMPNUMBER
                            ' Throwing here sends key columns to the catch below, which queues
                            ' them for removal like any column that fails.
                            Throw New Exception("")

                        Case Else
                            Dim oExcelRange As Microsoft.Office.Interop.Excel.Range

                            ' Each caption occupies rows 1 to 8 of its own column.
                            oExcelRange = Worksheet.Range(Worksheet.Cells(1, ColumnIndex), Worksheet.Cells(8, ColumnIndex))
                            FormatRange(oExcelRange, HeadingFont, Nothing, True, Nothing, 90)
                            oExcelRange.FormulaR1C1 = oColumn.Caption

                            ColumnIndex += 1

                            ' Percent of the non-key columns done, counting the three keys out.
                            ' With 8 columns (3 keys plus 5 benefit columns), ColumnIndex is 12
                            ' after the first heading, so the value is floor((12 - 11) * 100 / 5)
                            ' = 20.
                            TempPercent = Math.Floor(((ColumnIndex - (ColumnStart - 1)) * 100) / (dtSummary.Columns.Count - 3))
                            If ProgressValue <> TempPercent Then
                                'Prevent the UI thread from locking up when rapidly raising the ProgressChanged event
                                Me.ReportProgress(CInt(TempPercent), Constants.FORMATTING_HEADING)
                                ProgressValue = TempPercent
                            End If

                    End Select
                Catch ex As Exception
                    ' Collected rather than removed at once, because the loop is still enumerating
                    ' Columns.
                    arrColumns.Add(oColumn)
                End Try
            Next

            'Remove the columns which have errors so the summary data doesn't shift incorrectly
            For Each oColumn As DataColumn In arrColumns
                ' Removal happens after the loop because changing Columns during For Each
                ' enumeration would throw.
                dtSummary.Columns.Remove(oColumn)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Builds every report sheet from DataSet. With no detail rows it makes one placeholder sheet.
    ''' Otherwise it walks the detail table group by group, where a group is the rows sharing the
    ''' current row's stamp number or, if that is null, its vendor ID.
    ''' </summary>
    Private Sub PopulateSheets()
        If DataSet.Tables(Constants.DataTable).Rows.Count = 0 Then
            Open()

            ' SpoofData is called twice, so the sheet name and the heading values come from two
            ' separate placeholder rows built from the same properties.
            CreateNewSheet(SpoofData)
            PopulateHeadingData(SpoofData, False)
            ' The template is removed only after the sheets copied from it exist.
            RemoveSheet(Constants.TEMPLATESHEET)
        Else

            'Vendor/StampNumber - Data
            'Vendor/StampNumber - Summary Data
            Dim dtDataTable As DataTable = Me.DataSet.Tables(Constants.DataTable)
            Dim dtSummary As DataTable = Me.DataSet.Tables(Constants.SummaryTable)

            Dim RowIndex As Integer = 0
            Dim RowData As DataRow = Nothing
            Dim sFilter As String

            'Update the TotalRows to take into account BOTH Data and Summary Tables Row Counts
            TotalRows = dtDataTable.Rows.Count + dtSummary.Rows.Count

            ' Do...Loop While runs the body before testing, which works here because this branch
            ' has at least one detail row.
            Do
                ' RowIndex points at the first row of the next group because it advances by the
                ' size of the group just processed, which relies on a group's detail rows being
                ' consecutive. For example, rows 0 to 2 with stamp A and rows 3 to 4 with stamp B
                ' give passes at RowIndex 0 and 3, then stop at 5.
                RowData = dtDataTable.Rows(RowIndex)
                sFilter = Nothing

                'Create the Data Filter
                If Not RowData.Item(Constants.VENDORID) Is System.DBNull.Value AndAlso RowData.Item(Constants.STAMPNUMBER) Is System.DBNull.Value Then
                    'VendorID && !STAMPNUMBER
                    sFilter = "VENDORID = '" & CStr(RowData.Item(Constants.VENDORID)).Replace("'", "''") & "'"
                ElseIf RowData.Item(Constants.VENDORID) Is System.DBNull.Value AndAlso Not RowData.Item(Constants.STAMPNUMBER) Is System.DBNull.Value Then
                    '!VendorID && STAMPNUMBER
                    sFilter = "STAMPNUMBER = '" & CStr(RowData.Item(Constants.STAMPNUMBER)).Replace("'", "''") & "'"
                ElseIf Not RowData.Item(Constants.VENDORID) Is System.DBNull.Value AndAlso Not RowData.Item(Constants.STAMPNUMBER) Is System.DBNull.Value Then
                    'VendorID && STAMPNUMBER
                    sFilter = "STAMPNUMBER = '" & CStr(RowData.Item(Constants.STAMPNUMBER)).Replace("'", "''") & "'"
                Else
                    ' A row with neither key stops the whole report through the handler in
                    ' OnProcessData.
                    Throw New ArgumentNullException(Constants.VENDORID & ", " & Constants.STAMPNUMBER, Constants.NO_VENDORID_OR_STAMPNUMBER)
                End If

                Dim oDataDT As DataTable = Nothing
                Dim oSummaryDT As DataTable = Nothing

                'Get the BenefitsRedeemed Data by Vendor ID/STAMPNUMBER
                Using oDataDV As DataView = New DataView(dtDataTable)
                    ' Quotes inside a key are doubled for the RowFilter string literal, so A'1
                    ' becomes 'A''1'.
                    oDataDV.RowFilter = sFilter
                    ' ToTable copies the matching rows into a new table, so the column removals
                    ' below leave the source tables intact for later groups.
                    oDataDT = oDataDV.ToTable
                End Using

                'Get the BenefitsRedeemedSummary Info by Vendor ID/STAMPNUMBER
                Using oSummaryDV As DataView = New DataView(dtSummary)
                    oSummaryDV.RowFilter = sFilter
                    oSummaryDT = oSummaryDV.ToTable
                End Using

                ' The workbook is opened only on the first pass; later passes add sheets to it.
                If RowIndex = 0 Then
                    Open()
                End If

                ' The group's first row supplies the sheet name and the vendor heading values.
                CreateNewSheet(dtDataTable.Rows(RowIndex))
                PopulateHeadingData(dtDataTable.Rows(RowIndex), False)
                ' Must run before the summary ImportData, because it removes the key columns from
                ' oSummaryDT that would otherwise shift data under the wrong headings.
                PopulateSummaryHeadings(oSummaryDT)

                'Remove the columns which do not show up on the Report
                If oDataDT.Columns.Contains(Constants.VENDORID) Then oDataDT.Columns.Remove(Constants.VENDORID)
                If oDataDT.Columns.Contains(Constants.TRADENAME) Then oDataDT.Columns.Remove(Constants.TRADENAME)
                If oDataDT.Columns.Contains(Constants.STAMPNUMBER) Then oDataDT.Columns.Remove(Constants.STAMPNUMBER)
                If oDataDT.Columns.Contains(Constants.FOODINSTRUMENTID) Then oDataDT.Columns.Remove(Constants.FOODINSTRUMENTID)

                ' Detail columns land by position from A9, so after the removals the remaining
                ' columns must be ordered SERIALNO through SERVICESITEID to match the captions and
                ' formats. Summary columns start at K9.
                ImportData(oDataDT, DataRanges.DataStart, DataRanges.SERIALNO)
                ImportData(oSummaryDT, DataRanges.DataStart, DataRanges.SUMMARY_DATA)

                ' Passes the summary column count so that progress across FormatData and
                ' FormatSummary shares one total.
                FormatData(oDataDT.Rows.Count, oSummaryDT.Columns.Count)
                FormatSummary(oSummaryDT.Rows.Count, oSummaryDT.Columns.Count)

                RowIndex = RowIndex + oDataDT.Rows.Count
            Loop While RowIndex < dtDataTable.Rows.Count

            RemoveSheet(Constants.TEMPLATESHEET)
        End If

    End Sub

#Region "Format Data"
    ''' <summary>
    ''' Percent = floor(column * 100 / total). With 5 summary columns the total is 11 + 5 - 1 = 15,
    ''' so SERIALNO (1) reports 6%, SERVICESITEID (10) reports 66% and the last summary column (15)
    ''' reports 100%.
    ''' </summary>
    Private Sub ReportFormatDataProgress(ByVal iColumn As Integer, ByVal iTotalColumnCount As Integer)
        Me.ReportProgress(CInt(Math.Floor((iColumn * 100) / iTotalColumnCount)), Constants.FORMATTING_DATA)
    End Sub
    ''' <summary>
    ''' Applies font, number format and alignment to each of the ten detail columns from row 9
    ''' downward, reporting progress after each one. Does nothing for an empty group or when
    ''' Worksheet is Nothing.
    ''' </summary>
    Private Sub FormatData(ByVal iRowCount As Integer, ByVal iColumnCount As Integer)
        If iRowCount > 0 AndAlso Not Worksheet Is Nothing Then
            Dim oExcelRange As Excel.Range = Nothing

            oExcelRange = Worksheet.Range(Worksheet.Cells(DataRanges.DataStart, DataRanges.SERIALNO), Worksheet.Cells(DataRanges.DataStart + iRowCount, DataRanges.SERIALNO))
            FormatRange(oExcelRange, DataFont, Nothing, Nothing, Formats.SERIALNO, Nothing, Microsoft.Office.Interop.Excel.Constants.xlCenter)
            ReportFormatDataProgress(DataRanges.SERIALNO, DataRanges.SUMMARY_DATA + iColumnCount - 1)

            oExcelRange = Worksheet.Range(Worksheet.Cells(DataRanges.DataStart, DataRanges.STATEWICID), Worksheet.Cells(DataRanges.DataStart + iRowCount, DataRanges.STATEWICID))
            FormatRange(oExcelRange, DataFont, Nothing, Nothing, Formats.STATEWICID, Nothing, Microsoft.Office.Interop.Excel.Constants.xlCenter)
            ReportFormatDataProgress(DataRanges.STATEWICID, DataRanges.SUMMARY_DATA + iColumnCount - 1)

            oExcelRange = Worksheet.Range(Worksheet.Cells(DataRanges.DataStart, DataRanges.HOUSEHOLDID), Worksheet.Cells(DataRanges.DataStart + iRowCount, DataRanges.HOUSEHOLDID))
            FormatRange(oExcelRange, DataFont, Nothing, Nothing, Formats.HOUSEHOLDID, Nothing, Microsoft.Office.Interop.Excel.Constants.xlCenter)
            ReportFormatDataProgress(DataRanges.HOUSEHOLDID, DataRanges.SUMMARY_DATA + iColumnCount - 1)

            oExcelRange = Worksheet.Range(Worksheet.Cells(DataRanges.DataStart, DataRanges.ISSUEDDATE), Worksheet.Cells(DataRanges.DataStart + iRowCount, DataRanges.ISSUEDDATE))
            FormatRange(oExcelRange, DataFont, Nothing, Nothing, Formats.ISSUEDDATE, Nothing, Microsoft.Office.Interop.Excel.Constants.xlCenter)
            ReportFormatDataProgress(DataRanges.ISSUEDDATE, DataRanges.SUMMARY_DATA + iColumnCount - 1)

            oExcelRange = Worksheet.Range(Worksheet.Cells(DataRanges.DataStart, DataRanges.FIRSTUSEDATE), Worksheet.Cells(DataRanges.DataStart + iRowCount, DataRanges.FIRSTUSEDATE))
            FormatRange(oExcelRange, DataFont, Nothing, Nothing, Formats.FIRSTUSEDATE, Nothing, Microsoft.Office.Interop.Excel.Constants.xlCenter)
            ReportFormatDataProgress(DataRanges.FIRSTUSEDATE, DataRanges.SUMMARY_DATA + iColumnCount - 1)

            oExcelRange = Worksheet.Range(Worksheet.Cells(DataRanges.DataStart, DataRanges.PAIDDATE), Worksheet.Cells(DataRanges.DataStart + iRowCount, DataRanges.PAIDDATE))
            FormatRange(oExcelRange, DataFont, Nothing, Nothing, Formats.PAIDDATE, Nothing, Microsoft.Office.Interop.Excel.Constants.xlCenter)
            ReportFormatDataProgress(DataRanges.PAIDDATE, DataRanges.SUMMARY_DATA + iColumnCount - 1)

            oExcelRange = Worksheet.Range(Worksheet.Cells(DataRanges.DataStart, DataRanges.PAIDAMT), Worksheet.Cells(DataRanges.DataStart + iRowCount, DataRanges.PAIDAMT))
            ' The two amount columns are right-aligned; the other detail columns are centred.
            FormatRange(oExcelRange, DataFont, Nothing, Nothing, Formats.PAIDAMT, Nothing, Microsoft.Office.Interop.Excel.Constants.xlRight)
            ReportFormatDataProgress(DataRanges.PAIDAMT, DataRanges.SUMMARY_DATA + iColumnCount - 1)

            oExcelRange = Worksheet.Range(Worksheet.Cells(DataRanges.DataStart, DataRanges.OBLIGATIONAMT), Worksheet.Cells(DataRanges.DataStart + iRowCount, DataRanges.OBLIGATIONAMT))
            FormatRange(oExcelRange, DataFont, Nothing, Nothing, Formats.OBLIGATIONAMT, Nothing, Microsoft.Office.Interop.Excel.Constants.xlRight)
            ReportFormatDataProgress(DataRanges.OBLIGATIONAMT, DataRanges.SUMMARY_DATA + iColumnCount - 1)

            oExcelRange = Worksheet.Range(Worksheet.Cells(DataRanges.DataStart, DataRanges.AGENCYID), Worksheet.Cells(DataRanges.DataStart + iRowCount, DataRanges.AGENCYID))
            FormatRange(oExcelRange, DataFont, Nothing, Nothing, Formats.AGENCYID, Nothing, Microsoft.Office.Interop.Excel.Constants.xlCenter)
            ReportFormatDataProgress(DataRanges.AGENCYID, DataRanges.SUMMARY_DATA + iColumnCount - 1)

            oExcelRange = Worksheet.Range(Worksheet.Cells(DataRanges.DataStart, DataRanges.SERVICESITEID), Worksheet.Cells(DataRanges.DataStart + iRowCount, DataRanges.SERVICESITEID))
            FormatRange(oExcelRange, DataFont, Nothing, Nothing, Formats.SERVICESITEID, Nothing, Microsoft.Office.Interop.Excel.Constants.xlCenter)
            ReportFormatDataProgress(DataRanges.SERVICESITEID, DataRanges.SUMMARY_DATA + iColumnCount - 1)

        End If
    End Sub

    ''' <summary>
    ''' Applies the summary count format column by column from K, continuing the progress numbering
    ''' from where FormatData stopped.
    ''' </summary>
    Private Sub FormatSummary(ByVal iRowCount As Integer, ByVal iColumnCount As Integer)
        If iRowCount > 0 AndAlso Not Worksheet Is Nothing Then
            Dim oExcelRange As Excel.Range = Nothing

            For i As Integer = 0 To iColumnCount - 1
                oExcelRange = Worksheet.Range(Worksheet.Cells(DataRanges.DataStart, DataRanges.SUMMARY_DATA + i), Worksheet.Cells(DataRanges.DataStart + iRowCount, DataRanges.SUMMARY_DATA + i))

                FormatRange(oExcelRange, DataFont, Nothing, Nothing, Formats.SUMMARY_DATA, Nothing, Microsoft.Office.Interop.Excel.Constants.xlRight)

                ReportFormatDataProgress(DataRanges.SUMMARY_DATA + i, (DataRanges.SUMMARY_DATA + iColumnCount) - 1)
            Next
        End If
    End Sub
#End Region

#End Region


End Class
