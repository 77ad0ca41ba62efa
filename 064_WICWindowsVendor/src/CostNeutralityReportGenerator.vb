' Builds a cost-neutrality Excel workbook from a template, splitting food instrument redemptions
' into four count ranges and comparing vendors flagged "Y" as above-50% with all other vendors.
' The criteria dialog is shown without blocking; its CriteriaProvided event stores the criteria,
' resolves the template and output paths, and starts the dialog's background worker.
' GenerateReportData fills the per-range summary and detail DataViews plus the item description
' view. PopulateSheets then reads those fields, so the loading must run first. Worksheets are
' found by fixed names, and each range has a main sheet and a " Detail" sheet.
Imports System.IO
Imports System.ComponentModel
Imports Wic.Common
Imports Wic.Utilities
Imports Wic.Vendor
Imports Wic.Windows.Common
Imports WIC.ServiceAgents
Imports Excel = Microsoft.Office.Interop.Excel


<CLSCompliant(False)> _
Public Class CostNeutralityReportGenerator
    Inherits OldExcelReportGenerator

#Region "Private Data Members"

    ''' <summary>
    ''' The first four values are redemption count ranges used for queries and sheets. The last two
    ''' only name worksheets, so GetMinValue, GetMaxValue, SelectData and SelectDetailData reject
    ''' them.
    ''' </summary>
    Private Enum DataFilter
        From10To24
        From25To49
        From50To100
        MoreThan100
        FoodInstrumentTypeItemDescription
        FoodInstrumentTypeSummary
    End Enum

    ''' <summary>
    ''' Holds one summary view per count range. It is rebuilt by each GenerateReportData call, and
    ''' GetMinValue, GetMaxValue, SelectData and SelectDetailData all rely on it being filled.
    ''' </summary>
    Private mData As Dictionary(Of DataFilter, DataView)
    ''' <summary>
    ''' Holds one detail view per range. SetOutcomeCell changes the RowFilter of these views, so a
    ''' view stays filtered after that call.
    ''' </summary>
    Private mDetailData As Dictionary(Of DataFilter, DataView)
    ''' <summary>
    ''' The rows for the "FI Type Item Description" sheet, which CreateHyperLink and BuildToolTip
    ''' later search.
    ''' </summary>
    Private mFoodItemTypeItemDescriptionData As DataView
    Private mFoodItemTypeSummaryData As DataView
    Private mReportCriteria As ReportCriteria
    ''' <summary>
    ''' Declared WithEvents so that mCriteriaDialog_CriteriaProvided runs when the user supplies
    ''' criteria.
    ''' </summary>
    Private WithEvents mCriteriaDialog As frmCostNeutralityCriteria = New frmCostNeutralityCriteria
    ''' <summary>
    ''' When True, PopulateSheets sets a threshold for each range, the main sheet records an outcome
    ''' cell for each type, and the detail sheet writes TTEST results into those cells.
    ''' </summary>
    Private mCalculatingTTest As Boolean = False
    ''' <summary>
    ''' Carries the screen tip text from CreateHyperLink to PopulateCostNeutralityReportSummary,
    ''' which writes it to column B.
    ''' </summary>
    Private mToolTip As String

#End Region

#Region "Public Structures"

    ''' <summary>
    ''' The dates are read with .Value and no check, so both must be set before data loads. Tails,
    ''' Type and Threshold may be empty, and CalculateTTest then supplies defaults. PopulateSheets
    ''' and the summary overwrite Threshold.
    ''' </summary>
    Public Structure ReportCriteria
        Public BeginDate As Date?
        Public EndDate As Date?
        Public Tails As Integer?
        Public Type As Integer?
        Public Threshold As Decimal?
    End Structure

#End Region

#Region "Public Class Methods"

#End Region

#Region "Overridden Methods"

    ''' <summary>
    ''' Shows the dialog without blocking, owned by the given window. The criteria come back later
    ''' through the CriteriaProvided event, not through a return value.
    ''' </summary>
    Protected Overrides Sub GetCriteria(ByVal owner As System.Windows.Forms.IWin32Window)

        mCriteriaDialog.Show(owner)

    End Sub

    ''' <summary>
    ''' The base class gets the dialog's own worker, so the work started by the event handler and
    ''' the work the base class runs are the same object.
    ''' </summary>
    Protected Overrides Function GetCriteriaWorker() As System.ComponentModel.BackgroundWorker

        Return mCriteriaDialog.GetCriteriaWorker

    End Function

#End Region

#Region "Event Handlers"

    ''' <summary>
    ''' Stores the criteria before the worker starts because GenerateReportData reads
    ''' mReportCriteria. When GetPaths returns False, which includes a failed path lookup, no work
    ''' starts. SourcePath and DestinationPath are passed ByRef, so VB copies the resolved values
    ''' back into them.
    ''' </summary>
    Private Sub mCriteriaDialog_CriteriaProvided(ByVal sender As Object, _
                                                 ByVal e As System.EventArgs) _
                                             Handles mCriteriaDialog.CriteriaProvided

        mReportCriteria = mCriteriaDialog.Criteria
        If GetPaths(SourcePath, DestinationPath) Then
            GetCriteriaWorker.RunWorkerAsync()
        End If

    End Sub

#End Region

#Region "Private Methods"

#Region "Data Loading"

    ''' <summary>
    ''' Rebuilds both dictionaries on every run, so Add never meets a key left over from an earlier
    ''' report. The method returns True only when at least one range's summary view has rows. Detail
    ''' rows and item description rows do not count toward that result.
    ''' </summary>
    Protected Overrides Function GenerateReportData(ByRef failureMessage As String) As Boolean

        Dim watch As Stopwatch
        Dim hasData As Boolean
        Dim elapsedTime As TimeSpan

        watch = Stopwatch.StartNew

        ' Initialize the data storage
        mData = New Dictionary(Of DataFilter, DataView)
        mDetailData = New Dictionary(Of DataFilter, DataView)

        ' Load data
        For count As Integer = 1 To 4
            ' Each branch runs once, in the fixed order 10–24, 25–49, 50–100 and more than 100, so
            ' each range key is added exactly once to each dictionary.
            Select Case count
                Case 1
                    Dim filter As DataFilter = DataFilter.From10To24
                    mData.Add(filter, New DataView(GetCostNeutralityReportData(filter)))
                    mDetailData.Add(filter, New DataView(GetCostNeutralityReportDetailData(filter)))
                Case 2
                    Dim filter As DataFilter = DataFilter.From25To49
                    mData.Add(filter, New DataView(GetCostNeutralityReportData(filter)))
                    mDetailData.Add(filter, New DataView(GetCostNeutralityReportDetailData(filter)))
                Case 3
                    Dim filter As DataFilter = DataFilter.From50To100
                    mData.Add(filter, New DataView(GetCostNeutralityReportData(filter)))
                    mDetailData.Add(filter, New DataView(GetCostNeutralityReportDetailData(filter)))
                Case 4
                    Dim filter As DataFilter = DataFilter.MoreThan100
                    mData.Add(filter, New DataView(GetCostNeutralityReportData(filter)))
                    mDetailData.Add(filter, New DataView(GetCostNeutralityReportDetailData(filter)))
            End Select
        Next

        ' Loaded once, independent of the ranges and the dates.
        mFoodItemTypeItemDescriptionData = New DataView(GetFoodInstrumentTypeItemDescriptionData)

        ' Set the result to fail in case the conditional below is never executed
        hasData = False

        ' Check if we have any data to report on
        failureMessage = "No data available for Above-50% Vendors using the dates provided."
        ' The failure message is preset and only cleared when a range has rows. If every range is
        ' empty, the caller receives both False and that message.
        For Each _filter In mData
            If _filter.Value.Count > 0 Then
                hasData = True
                failureMessage = String.Empty
                Exit For
            End If
        Next

        elapsedTime = watch.Elapsed

        Return hasData

    End Function

    ''' <summary>
    ''' Calls the stored procedure with four parameter arrays of name, numeric code, empty string
    ''' and value. The method returns the first table of the result, or Nothing when the procedure
    ''' returns no tables.
    ''' </summary>
    Private Function GetCostNeutralityReportData(ByVal filter As DataFilter) As DataTable

        Const procedureName As String = "dbo.GetCostNeutrality"
        Const maxFoodInstrumentCountParameterName As String = "@maxFoodInstrumentCount"
        Const minFoodInstrumentCountParameterName As String = "@minFoodInstrumentCount"

        Try
            Dim parameters As List(Of String())
            Dim parameter As String()
            Dim resultSet As DataSet
            Dim tables As DataTableCollection
            Dim maxFoodInstrumentCount As Integer?

            parameters = New List(Of String())

            ' Dates are formatted as yyyy-MM-dd, so the text passed does not depend on the
            ' regional settings.
            parameter = New String() {"@startDate", 31, String.Empty, mReportCriteria.BeginDate.Value.ToString("yyyy-MM-dd")}
            parameters.Add(parameter)
            ' Sends the day after EndDate, which extends the period to cover the whole last day
            ' chosen.
            parameter = New String() {"@expireDate", 31, String.Empty, mReportCriteria.EndDate.Value.AddDays(1).ToString("yyyy-MM-dd")}
            parameters.Add(parameter)
            parameter = New String() {minFoodInstrumentCountParameterName, 8, String.Empty, GetMinValue(filter)}
            parameters.Add(parameter)
            maxFoodInstrumentCount = GetMaxValue(filter)
            ' MoreThan100 has no upper bound, so GetMaxValue returns Nothing and 0 is sent in its
            ' place. For example, that range goes out with a minimum of 101 and a maximum of 0.
            If maxFoodInstrumentCount.HasValue = False Then maxFoodInstrumentCount = 0
            parameter = New String() {maxFoodInstrumentCountParameterName, 8, String.Empty, maxFoodInstrumentCount.Value}
            parameters.Add(parameter)

            resultSet = ServiceAgents.Instance.SystemServicesAgent.GetSprocDataSet(procedureName, _
                                                                                   parameters.ToArray, _
                                                                                   False)
            tables = resultSet.Tables
            If tables.Count = 0 Then Return Nothing
            Return tables.Item(0)

        Catch ex As Exception
            ' Adds a context entry to the exception and rethrows it with the original stack
            ' intact. The other loaders follow the same pattern.
            ex.Data.Add("Data Access Failure", "Unable to retrieve the cost neutrality report data.")
            Throw
        End Try

    End Function

    ''' <summary>
    ''' Unlike the summary query, the nullable dates and bounds go to the service unchanged. That
    ''' means MoreThan100 passes Nothing as its maximum rather than 0.
    ''' </summary>
    Private Function GetCostNeutralityReportDetailData(ByVal filter As DataFilter) As DataTable

        Try
            Dim result As DataSet

            result = ServiceInstance.VendorServices.GetCostNeutralityReportDetailData(mReportCriteria.BeginDate, _
                                                                                      mReportCriteria.EndDate, _
                                                                                      GetMinValue(filter), _
                                                                                      GetMaxValue(filter))

            Return result.Tables(0)
        Catch ex As Exception
            ex.Data.Add("Data Access Failure", "Unable to retrieve the cost neutrality report detail data.")
            Throw
        End Try

    End Function

    Private Function GetFoodInstrumentTypeItemDescriptionData() As DataTable

        Try
            Dim result As DataSet

            result = ServiceInstance.VendorServices.GetFoodInstrumentTypeItemDescriptionData

            Return result.Tables(0)

        Catch ex As Exception
            ex.Data.Add("Data Access Failure", "Unable to retrieve the food instrument type item description data.")
            Throw
        End Try

    End Function

    ''' <summary>
    ''' The first row of this table supplies the template file name used by GetPaths.
    ''' </summary>
    Private Function GetPathData() As DataTable

        Try
            Dim result As DataSet

            result = ServiceInstance.VendorServices.GetPathCostNeutralityData()

            Return result.Tables(0)

        Catch ex As Exception
            ex.Data.Add("Data Access Failure", "Unable to retrieve the source and destination paths for the report.")
            Throw
        End Try

    End Function

    ''' <summary>
    ''' The range bounds are inclusive and do not overlap: 10–24, 25–49, 50–100 and 101 upward. The
    ''' two sheet-only filter values throw.
    ''' </summary>
    Private Function GetMinValue(ByVal filter As DataFilter) As Integer?

        Select Case filter
            Case DataFilter.From10To24
                Return 10
            Case DataFilter.From25To49
                Return 25
            Case DataFilter.From50To100
                Return 50
            Case DataFilter.MoreThan100
                Return 101
            Case Else
                Throw New ArgumentException("Unknown data filter.")
        End Select

    End Function

    ''' <summary>
    ''' Returns Nothing only for MoreThan100, which marks the open upper end.
    ''' </summary>
    Private Function GetMaxValue(ByVal filter As DataFilter) As Integer?

        Select Case filter
            Case DataFilter.From10To24
                Return 24
            Case DataFilter.From25To49
                Return 49
            Case DataFilter.From50To100
                Return 100
            Case DataFilter.MoreThan100
                Return Nothing
            Case Else
                Throw New ArgumentException("Unknown data filter.")
        End Select

    End Function

#End Region

#Region "Data Population"

    ''' <summary>
    ''' The item description sheet is written first because CreateHyperLink searches its column A.
    ''' For each range, the main sheet must run before the detail sheet, since the main sheet fills
    ''' outcomeCells and SetOutcomeCell reads them.
    ''' </summary>
    Protected Overrides Sub PopulateSheets(ByVal excelApp As Excel.Application)

        Dim elapsedTime As TimeSpan
        Dim filter As DataFilter
        Dim outcomeCells As Dictionary(Of String, Excel.Range)
        Dim watch As Stopwatch

        watch = Stopwatch.StartNew

        ' Initialize the data storage
        outcomeCells = New Dictionary(Of String, Excel.Range)

        ' Populate the food instrument type Item Description sheet
        PopulateFoodInstrumentTypeItemDescriptionSheet(excelApp)

        ' Populate the data sheets
        For count As Integer = 1 To 4
            ' These thresholds only apply when mCalculatingTTest is set, and CalculateTTest then
            ' compares the TTEST result against them.
            Select Case count
                Case 1
                    filter = DataFilter.From10To24
                    If mCalculatingTTest Then mReportCriteria.Threshold = 0.1445@
                Case 2
                    filter = DataFilter.From25To49
                    If mCalculatingTTest Then mReportCriteria.Threshold = 0.162@
                Case 3
                    filter = DataFilter.From50To100
                    If mCalculatingTTest Then mReportCriteria.Threshold = 0.17@
                Case 4
                    filter = DataFilter.MoreThan100
                    If mCalculatingTTest Then mReportCriteria.Threshold = 0.1775@
            End Select
            PopulateCostNeutralityReportSheet(excelApp, filter, outcomeCells)
            PopulateCostNeutralityReportDetailSheet(excelApp, filter, outcomeCells)
        Next

        ' The summary sheet is only filled when EndDate falls in September. Otherwise it stays as
        ' it is in the template.
        If Month(mReportCriteria.EndDate) = 9 Then
            ' Populate the summary sheet
            PopulateCostNeutralityReportSummary(excelApp)
        End If

        elapsedTime = watch.Elapsed

    End Sub

    ''' <summary>
    ''' Writes the whole array with one range assignment, starting at row 7 of the template. For
    ''' example, 40 rows of 3 columns fill A7 through C46.
    ''' </summary>
    Private Sub PopulateFoodInstrumentTypeItemDescriptionSheet(ByVal excelApp As Excel.Application)

        With GetSheet(excelApp, DataFilter.FoodInstrumentTypeItemDescription, False)
            .Range("RunDate").Value = Today.ToShortDateString
            Dim initialRow As Integer = 7 ' The last row of the template
            Dim data As Object(,) = ConvertFoodInstrumentTypeItemDescriptionData()
            ' Data is written only when the array has at least one row.
            If data.GetUpperBound(0) >= 0 Then
                Dim cell As Excel.Range = .Cells(initialRow, 1)
                cell = cell.Resize(data.GetUpperBound(0) + 1, _
                                   data.GetUpperBound(1) + 1)
                cell.Value = data
            End If
        End With

    End Sub

    ''' <summary>
    ''' Uses a control break on FoodInstrumentType, so each type gets one sheet row. It relies on
    ''' the rows of each type being adjacent. A "Y" row fills columns B–D and any other value fills
    ''' E–G, so the two rows of one type share a single sheet row.
    ''' </summary>
    Private Sub PopulateCostNeutralityReportSheet(ByVal excelApp As Excel.Application, _
                                                  ByVal filter As DataFilter, _
                                                  ByVal outcomeCells As Dictionary(Of String, Excel.Range))

        With GetSheet(excelApp, filter, False)
            Dim row As Integer
            Dim foodInstrumentTypeItemDescription As String
            Dim data As DataView
            Dim currentFoodInstrumentTypeItemDescription As String
            Dim rowView As DataRowView
            Dim currentCell As Excel.Range
            Dim lastCell As Excel.Range
            Dim modelRow As Integer

            ' Insert run date on the dashboard
            .Range("RunDate").Value = Today.ToShortDateString
            .Range("BeginDate").Value = mReportCriteria.BeginDate
            .Range("EndDate").Value = mReportCriteria.EndDate

            ' No data row should exist at this point in the template.
            ' Take a total of 7 rows in excel count.
            row = 7
            foodInstrumentTypeItemDescription = String.Empty

            data = SelectData(filter)
            ' Row starts at 7, so the first type lands on row 8, which is the model row itself.
            ' Each later type gets the next row down.
            For Each rowView In data
                currentFoodInstrumentTypeItemDescription = rowView("FoodInstrumentType")
                If currentFoodInstrumentTypeItemDescription <> foodInstrumentTypeItemDescription Then
                    row += 1
                    modelRow = 8
                    ' Copying template row 8 gives the new row the template's formats and
                    ' formulas.
                    currentCell = .Rows(modelRow)
                    currentCell.Copy()
                    lastCell = .Rows(row)
                    .Paste(lastCell)
                    ' The pasted row also carries row 8's values in B–G, so those are cleared on
                    ' every row except row 8 itself.
                    If row <> modelRow Then .Range("B" & CStr(row) & ":G" & CStr(row)).Value = Nothing

                    .Cells.Range("K" & CStr(row) & ":N" & CStr(row)).MergeCells = True

                    .Range("A" & CStr(row)).Value = currentFoodInstrumentTypeItemDescription
                    currentCell = .Range("A" & CStr(row))
                    CreateHyperLink(currentCell)
                    ' K is the top-left cell of the merged K:N block, where the t-test text is
                    ' written later. Adding a type twice to the dictionary would throw.
                    If mCalculatingTTest Then
                        outcomeCells.Add(currentFoodInstrumentTypeItemDescription, .Range("K" & CStr(row)))
                    End If
                End If

                If CType(rowView("Above50PercentVendor"), String).ToUpper = "Y" Then
                    .Range("B" & CStr(row)).Value = rowView("Average")
                    .Range("C" & CStr(row)).Value = rowView("StandardDeviation")
                    .Range("D" & CStr(row)).Value = rowView("NumberOfFIRedeemed")
                Else
                    .Range("E" & CStr(row)).Value = rowView("Average")
                    .Range("F" & CStr(row)).Value = rowView("StandardDeviation")
                    .Range("G" & CStr(row)).Value = rowView("NumberOfFIRedeemed")
                End If

                foodInstrumentTypeItemDescription = currentFoodInstrumentTypeItemDescription
            Next

        End With

    End Sub

    ''' <summary>
    ''' Writes the detail rows as one block starting at A7, and only when the range has rows. The
    ''' six columns are A serial number, B type, C peer group, D paid amount, E paid date and F the
    ''' vendor flag.
    ''' </summary>
    Private Sub PopulateCostNeutralityReportDetailSheet(ByVal excelApp As Excel.Application, _
                                                        ByVal filter As DataFilter, _
                                                        ByVal outcomeCells As Dictionary(Of String, Excel.Range))

        With GetSheet(excelApp, filter, True)

            ' Insert run date on the dashboard
            .Range("RunDate").Value = Today.ToShortDateString
            .Range("BeginDate").Value = mReportCriteria.BeginDate
            .Range("EndDate").Value = mReportCriteria.EndDate

            Dim data As DataView
            Dim cell As Excel.Range
            Dim newData As Object(,)
            Dim initialRow As Integer

            data = SelectDetailData(filter)
            If data.Count > 0 Then
                newData = ConvertDetailData(data)

                ' Write to the spreadsheet to show the data
                initialRow = 7 ' The last row of the template

                cell = .Cells(initialRow, 1)
                cell = cell.Resize(newData.GetUpperBound(0) + 1, _
                                            newData.GetUpperBound(1) + 1)
                cell.Value = newData

                If mCalculatingTTest Then
                    ' Uses the unfiltered view before SetOutcomeCell changes its RowFilter,
                    ' because the block written above needs every row.
                    SetOutcomeCell(excelApp, filter, outcomeCells, .Name, data)
                End If
            End If

        End With

    End Sub

    ''' <summary>
    ''' Runs the four ranges in order, resetting the control break for each range, and appends rows
    ''' below row 8. Threshold is overwritten with a new value for each range, which replaces any
    ''' value set earlier in PopulateSheets.
    ''' </summary>
    Private Sub PopulateCostNeutralityReportSummary(ByVal excelApp As Excel.Application)

        ' For each food instrument type the average of the above-50% vendors is compared
        ' with the average of the other vendors.
        ' t-statistic = Difference_in_Average / Square_root(Summand_1 + Summand_2)
        ' Summand = Standard_Deviation ^ 2 / Number_Redeemed
        ' Difference_in_Average = Average_Sample_1 - Average_Sample_2
        ' A row is added for each food instrument type whose t-statistic exceeds the
        ' critical value of its data filter.

        Dim updateRow As Integer = 8
        Dim foodInstrumentTypeItemDescription As String = String.Empty
        Dim above50PercentVendor As String = String.Empty
        Dim foodInstrumentTypeSummary As String = String.Empty
        Dim sampleStandardError As Decimal = 0.00@
        Dim firstSampleStandardError As Decimal = 0.00@
        Dim secondSampleStandardError As Decimal = 0.00@
        Dim sampleRedeem As Integer = 0
        Dim firstSampleRedeem As Integer = 0
        Dim secondSampleRedeem As Integer = 0
        Dim sampleAverage As Decimal = 0.00@
        Dim firstAverage As Decimal = 0.00@
        Dim secondAverage As Decimal = 0.00@
        Dim firstSummand As Decimal = 0.00@
        Dim secondSummand As Decimal = 0.00@
        Dim ratio As Decimal = 0.00@
        Dim filter As DataFilter


        With GetSheet(excelApp, DataFilter.FoodInstrumentTypeSummary, False)

            ' Insert fiscal year on the dashboard
            .Range("FiscalYear").Value = Year(mReportCriteria.EndDate)

            For filterCount As Integer = 1 To 4
                Select Case filterCount
                    Case 1
                        filter = DataFilter.From10To24
                        mReportCriteria.Threshold = 1.711@
                    Case 2
                        filter = DataFilter.From25To49
                        mReportCriteria.Threshold = 1.676@
                    Case 3
                        filter = DataFilter.From50To100
                        mReportCriteria.Threshold = 1.66@
                    Case 4
                        filter = DataFilter.MoreThan100
                        mReportCriteria.Threshold = 1.645@
                End Select

                Dim data As DataView
                data = SelectData(filter)
                foodInstrumentTypeItemDescription = String.Empty
                For Each rowView As DataRowView In data
                    above50PercentVendor = rowView("Above50PercentVendor")
                    foodInstrumentTypeSummary = rowView("FoodInstrumentType")
                    ' A DBNull standard deviation, redemption count or average is taken as zero,
                    ' so a missing figure cannot stop the calculation.
                    If IsDBNull(rowView("StandardDeviation")) Then
                        sampleStandardError = 0.00@
                    Else
                        sampleStandardError = rowView("StandardDeviation")
                    End If
                    If IsDBNull(rowView("NumberofFIRedeemed")) Then
                        sampleRedeem = 0
                    Else
                        sampleRedeem = rowView("NumberofFIRedeemed")
                    End If
                    If IsDBNull(rowView("Average")) Then
                        sampleAverage = 0.00@
                    Else
                        sampleAverage = rowView("Average")
                    End If
                    ' A "Y" row fills the first sample and any other value fills the second. The
                    ' comparison is case-sensitive here, unlike the upper-casing on the main
                    ' sheet.
                    If above50PercentVendor = "Y" Then
                        firstSampleStandardError = sampleStandardError
                        firstSampleRedeem = sampleRedeem
                        firstAverage = sampleAverage
                    Else
                        secondSampleStandardError = sampleStandardError
                        secondSampleRedeem = sampleRedeem
                        secondAverage = sampleAverage
                    End If

                    ' The t-statistic is computed only on the second of two adjacent rows with the
                    ' same type. The other slot keeps whatever the last row of that kind set, so
                    ' each type should come as one "Y" row and one other row, next to each other.
                    ' The break value is reset at the start of each group.
                    If foodInstrumentTypeSummary = foodInstrumentTypeItemDescription Then
                        ' Compute t-statistic
                        firstSummand = firstSampleStandardError * firstSampleStandardError / IIf(firstSampleRedeem = 0, 1, firstSampleRedeem)
                        ' A redemption count of zero is divided as 1. For example, a standard
                        ' deviation of 3 with 0 redemptions gives 9.
                        secondSummand = secondSampleStandardError * secondSampleStandardError / IIf(secondSampleRedeem = 0, 1, secondSampleRedeem)
                        ' Worked example: first sample average 10, deviation 4, 16 redeemed gives
                        ' summand 1. Second sample average 8, deviation 3, 9 redeemed also gives
                        ' summand 1. The ratio is 2 divided by the square root of 2, about 1.414,
                        ' which is below 1.711, so no row is added. When both summands are zero,
                        ' the raw difference is used.
                        ratio = (firstAverage - secondAverage) / IIf(firstSummand = 0 And secondSummand = 0, 1, Math.Sqrt(firstSummand + secondSummand))
                        If ratio > mReportCriteria.Threshold Then
                            ' Insert a table row for the food instrument type and its item descriptions.
                            updateRow += 1
                            ' Summary rows start at 9, the model row, and every new row copies row
                            ' 9's layout. For example, the third flagged type lands on row 11.
                            Dim modelRow As Integer = 9
                            Dim modelCell As Excel.Range = .Rows(modelRow)
                            modelCell.Copy()
                            Dim targetCell As Excel.Range = .Rows(updateRow)
                            .Paste(targetCell)

                            .Range("A" & CStr(updateRow)).Value = foodInstrumentTypeSummary
                            Dim currentCell As Excel.Range = .Range("A" & CStr(updateRow))
                            ' The tip is cleared first so that a type with no match on the item
                            ' description sheet writes an empty column B.
                            mToolTip = String.Empty
                            CreateHyperLink(currentCell)
                            ' mToolTip is whatever this CreateHyperLink call stored. If no
                            ' match was found there, it stays empty. The "..."
                            ' line breaks become commas, so "Milk...", "Eggs..." becomes "Milk,
                            ' Eggs, ".
                            .Range("B" & CStr(updateRow)).Value = Replace(mToolTip, "..." & vbCrLf, ", ", 1, -1, CompareMethod.Text)
                        End If
                    End If
                    ' Set the next control break point
                    foodInstrumentTypeItemDescription = foodInstrumentTypeSummary
                Next

            Next

        End With

    End Sub

    ''' <summary>
    ''' Walks the summary types in order and works out which rows each type occupies in the detail
    ''' block written from row 7. Within each type, the "N" rows come first, then the "Y" rows. It
    ''' then writes TTEST into that type's outcome cell. This only holds if the detail rows are
    ''' ordered by type in the same order as the summary, with "N" before "Y" inside each type.
    ''' </summary>
    Private Sub SetOutcomeCell(ByVal excelApp As Excel.Application, ByVal filter As DataFilter, ByVal outcomeCells As Dictionary(Of String, Excel.Range), _
                               ByVal sheetName As String, ByVal detailData As DataView)

        Dim firstPopulationFirstRow As Integer = 7
        Dim firstPopulationLastRow As Integer
        Dim secondPopulationFirstRow As Integer
        Dim secondPopulationLastRow As Integer
        Dim firstArrayDefinition As String
        Dim secondArrayDefinition As String
        Dim foodInstrumentTypeItemDescription As String = String.Empty

        Dim data As DataView
        Dim currentFoodInstrumentTypeItemDescription As String
        Dim outcomeCell As Excel.Range
        Dim rowView As DataRowView

        data = SelectData(filter)

        For Each rowView In data
            currentFoodInstrumentTypeItemDescription = rowView("FoodInstrumentType")
            If currentFoodInstrumentTypeItemDescription <> foodInstrumentTypeItemDescription Then

                ' Throws KeyNotFoundException if the main sheet did not record this type.
                outcomeCell = outcomeCells(currentFoodInstrumentTypeItemDescription)

                ' Doubling single quotes keeps a type name containing an apostrophe valid inside
                ' the RowFilter literal.
                detailData.RowFilter = "FoodInstrumentType = '" & Replace(currentFoodInstrumentTypeItemDescription, "'", "''") & "' And Above50PercentVendor = 'N'"
                firstPopulationLastRow = firstPopulationFirstRow + detailData.Count - 1

                detailData.RowFilter = "FoodInstrumentType = '" & Replace(currentFoodInstrumentTypeItemDescription, "'", "''") & "' And Above50PercentVendor = 'Y'"
                secondPopulationFirstRow = firstPopulationLastRow + 1
                ' Worked example: 3 "N" rows and 2 "Y" rows for the first type give C7:C9 and
                ' C10:C11, and the next type starts at row 12.
                secondPopulationLastRow = secondPopulationFirstRow + detailData.Count - 1

                ' Arrays. E.g. '50 to 100 FI'!C23:C25
                firstArrayDefinition = "'" & sheetName & "'!C" & CStr(firstPopulationFirstRow) & ":'" & sheetName & "'!C" & CStr(firstPopulationLastRow)
                secondArrayDefinition = "'" & sheetName & "'!C" & CStr(secondPopulationFirstRow) & ":'" & sheetName & "'!C" & CStr(secondPopulationLastRow)

                ' The Threshold passed is the one PopulateSheets set for this range.
                CalculateTTest(excelApp, outcomeCell, firstArrayDefinition, secondArrayDefinition, mReportCriteria.Tails, mReportCriteria.Type, mReportCriteria.Threshold)

                firstPopulationFirstRow = secondPopulationLastRow + 1

            End If
            ' Set the next control break point
            foodInstrumentTypeItemDescription = currentFoodInstrumentTypeItemDescription
        Next

    End Sub

    ''' <summary>
    ''' Finds the anchor's value as a whole-cell match among the values in column A of the item
    ''' description sheet. It links the anchor to that cell within the workbook, with an empty
    ''' Address and a sheet-qualified SubAddress. The screen tip lists every matching description.
    ''' With no match, no link is added and mToolTip is left unchanged.
    ''' </summary>
    Private Sub CreateHyperLink(ByVal anchor As Excel.Range)
        Dim foodInstrumentTypeItemDescriptionSheet As Excel.Worksheet
        Dim foodInstrumentTypeItemDescriptionColumn As Excel.Range
        Dim foodInstrumentTypeItemDescriptionCellRef As Excel.Range 'The cell where the anchor's value is found
        Dim foodInstrumentTypeItemDescriptionCellRefAddress As String

        foodInstrumentTypeItemDescriptionSheet = GetSheet(anchor.Application, _
                                             DataFilter.FoodInstrumentTypeItemDescription, _
                                             False)

        foodInstrumentTypeItemDescriptionColumn = foodInstrumentTypeItemDescriptionSheet.Columns(1)
        foodInstrumentTypeItemDescriptionCellRef = foodInstrumentTypeItemDescriptionColumn.Find(What:=anchor.Value, _
                                                                                                LookIn:=Excel.XlFindLookIn.xlValues, _
                                                                                                LookAt:=Excel.XlLookAt.xlWhole)
        If foodInstrumentTypeItemDescriptionCellRef IsNot Nothing Then
            With anchor.Worksheet.Hyperlinks
                Dim subAddress As String = String.Empty
                foodInstrumentTypeItemDescriptionCellRefAddress = "'" & foodInstrumentTypeItemDescriptionSheet.Name & "'" & "!" & foodInstrumentTypeItemDescriptionCellRef.Address
                ' BuildToolTip uses FindNext to continue the Find above, so it has to run right
                ' after that search.
                Dim ttBuilder As String = BuildToolTip(foodInstrumentTypeItemDescriptionCellRef)
                .Add(Anchor:=anchor, _
                       Address:=subAddress, _
                       SubAddress:=foodInstrumentTypeItemDescriptionCellRefAddress, _
                       ScreenTip:=ttBuilder)
                mToolTip = ttBuilder
            End With
        End If
    End Sub

    ''' <summary>
    ''' Collects the text two cells to the right of each match in the column. FindNext wraps back to
    ''' the first match, which ends the loop. Each entry is added only if the tip plus the entry and
    ''' "..." stays under 256 characters, without counting the line break. For example, with a tip
    ''' of 250 characters a 4-character entry would reach 257 and is skipped, while shorter later
    ''' entries can still fit.
    ''' </summary>
    Private Function BuildToolTip(ByVal cell As Excel.Range) As String

        Dim firstAddress As String
        Dim col As Excel.Range
        Dim tip As String = String.Empty

        firstAddress = cell.Address
        col = cell.EntireColumn
        Do
            If Len(tip) + Len(CStr(cell.Next.Next.Text) & ("...")) < 256 Then
                tip &= CStr(cell.Next.Next.Text) & ("...") & vbNewLine
            End If
            cell = col.FindNext(cell)
        Loop While (cell Is Nothing = False) AndAlso (cell.Address <> firstAddress)
        Return tip

    End Function

#End Region

#Region "Data Access Supporting Methods"

    ''' <summary>
    ''' Returns the worksheet of a data filter, or the filter's detail sheet.
    ''' </summary>
    Private Function GetSheet(ByVal excelApp As Excel.Application, _
                              ByVal filter As DataFilter, _
                              ByVal isDetail As Boolean) As Excel.Worksheet

        ' These names must match the template's sheet tabs exactly. A detail sheet adds " Detail",
        ' so "10 to 24 FI" becomes "10 to 24 FI Detail".
        Dim workSheetName As String = String.Empty
        Select Case filter
            Case DataFilter.FoodInstrumentTypeSummary
                workSheetName = "Summary"
            Case DataFilter.FoodInstrumentTypeItemDescription
                workSheetName = "FI Type Item Description"
            Case DataFilter.From10To24
                workSheetName = "10 to 24 FI"
            Case DataFilter.From25To49
                workSheetName = "25 to 49 FI"
            Case DataFilter.From50To100
                workSheetName = "50 to 100 FI"
            Case DataFilter.MoreThan100
                workSheetName = "More than 100"
            Case Else
                Throw New ArgumentException("Insufficient information to detect the correct worksheet to return.")
        End Select

        If isDetail Then workSheetName &= " Detail"

        Return excelApp.Sheets.Item(workSheetName)

    End Function

    ''' <summary>
    ''' Both selectors return the stored view itself rather than a copy, so a RowFilter set on the
    ''' result affects later readers.
    ''' </summary>
    Private Function SelectData(ByVal filter As DataFilter) As DataView

        If mData.ContainsKey(filter) Then Return mData(filter)
        Throw New ArgumentException("Unknown data filter.")

    End Function

    Private Function SelectDetailData(ByVal filter As DataFilter) As DataView

        If mDetailData.ContainsKey(filter) Then Return mDetailData(filter)
        Throw New ArgumentException("Unknown data filter.")

    End Function

    ''' <summary>
    ''' Sizes the array from the view's row count and the table's column count. Only the first six
    ''' columns are filled, so any further columns are written as empty cells. An empty view throws,
    ''' so callers check Count first.
    ''' </summary>
    Private Function ConvertDetailData(ByVal detailData As DataView) As Object(,)

        With detailData
            If .Count > 0 Then
                Dim detailDataValues(.Count - 1, .Table.Columns.Count - 1) As Object

                Dim row As Integer = 0
                Dim rowView As DataRowView
                For Each rowView In detailData
                    detailDataValues(row, 0) = rowView("SerialNo")
                    detailDataValues(row, 1) = rowView("FoodInstrumentType")
                    detailDataValues(row, 2) = rowView("PeerGroup")
                    detailDataValues(row, 3) = rowView("PaidAmount")
                    detailDataValues(row, 4) = rowView("PaidDate")
                    detailDataValues(row, 5) = rowView("Above50PercentVendor")
                    row += 1
                Next

                Return detailDataValues
            Else
                Throw New ArgumentException("No detail to convert.")
            End If
        End With

    End Function

    ''' <summary>
    ''' The array width follows the table's column count, while only the first three columns are
    ''' filled. A view with no rows throws instead of returning an empty array.
    ''' </summary>
    Private Function ConvertFoodInstrumentTypeItemDescriptionData() As Object(,)
        ' The data view is copied into a two-dimensional array of objects:
        ' for each row the food instrument type, its distribution item id and the item description.

        With mFoodItemTypeItemDescriptionData
            If .Count > 0 Then
                Dim data(.Count - 1, .Table.Columns.Count - 1) As Object

                Dim row As Integer = 0
                Dim rowView As DataRowView
                For Each rowView In mFoodItemTypeItemDescriptionData
                    data(row, 0) = rowView("FoodInstrumentTypeID")
                    data(row, 1) = rowView("DistributionItemID")
                    data(row, 2) = rowView("Description")
                    row += 1
                Next

                Return data
            Else
                Throw New ArgumentException("No food instrument type item description data to convert.")
            End If
        End With

    End Function

#End Region

#Region "Calculations"

    ''' <summary>
    ''' Uses Excel itself as the calculator. It sets a TTEST formula on the outcome cell, reads the
    ''' value Excel reports, removes the formula and writes a text verdict. Missing settings default
    ''' to two tails, type 3 and a threshold of 0.05.
    ''' </summary>
    Private Sub CalculateTTest(ByVal excelApp As Excel.Application, _
                               ByVal outcomeCell As Excel.Range, _
                               ByVal array1 As String, _
                               ByVal array2 As String, _
                               ByVal tails As Integer?, _
                               ByVal type As Integer?, _
                               ByVal threshold As Decimal?)

        ' Tails should be 1 or 2. 1 for directional, 2 for non-directional
        ' Type should be 1 for paired, 2 for two-sample equal variance i.e. homoskedastic, 3 for two-sample unequal 
        ' variance i.e. heteroskedastic. Note: paired samples equal in length and use the same sample units.
        If tails.HasValue = False Then tails = 2
        If type.HasValue = False Then type = 3
        If threshold.HasValue = False Then threshold = 0.05@

        ' The array strings are inserted unquoted, so they must already be valid sheet references
        ' such as 'sheet'!C7:'sheet'!C9.
        outcomeCell.Formula = "=TTEST(" & array1 & "," & array2 & "," & tails & "," & type & ")"

        Dim value As Object = outcomeCell.Value()
        outcomeCell.Formula = Nothing

        ' A result below the threshold is reported as significant. An empty result falls through
        ' to "Not higher".
        If value IsNot Nothing AndAlso CType(value, Decimal) < threshold Then
            outcomeCell.Value = "Redemptions higher, statistically significant"
        Else
            outcomeCell.Value = "Not higher"
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Returns the dialog's answer for the destination path. The "Reports" template folder and the
    ''' "Output\Vendor\CostNeutrality" folder both sit under the parent of parentPath, and the
    ''' output folder is created when missing. Any exception is shown in a message box, and the
    ''' function then returns False, so the caller starts no work.
    ''' </summary>
    Private Function GetPaths(ByRef sourcePath As String, ByRef destinationPath As String) As Boolean

        Try
            Dim pathTable As DataTable
            Dim reportName As String
            Dim parentPath As DirectoryInfo
            Dim sourceFolder As String
            Dim destinationFolder As String

            pathTable = GetPathData()

            ' Only the first row of the path table is read, and an empty table throws into the
            ' handler below.
            reportName = pathTable(0)("ReportName")

            ' Determine where the report template is stored in relation to the executible
            parentPath = Directory.GetParent(System.AppDomain.CurrentDomain.BaseDirectory)
            sourceFolder = parentPath.Parent.FullName.ToString & "\Reports"

            ' Determine where the destination should be archived.
            destinationFolder = parentPath.Parent.FullName.ToString & "\Output\Vendor\CostNeutrality"

            If Not Directory.Exists(destinationFolder) Then Directory.CreateDirectory(destinationFolder)

            sourcePath = Path.Combine(sourceFolder, reportName)
            destinationPath = Path.Combine(destinationFolder, GetDestinationFileName(reportName))

            Return mCriteriaDialog.GetDestinationPath(destinationPath, reportName)

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Function

    ''' <summary>
    ''' Adds the current date and time to the template's base name, as name_yyyyMMdd_HHmmss plus the
    ''' original extension. This gives each run its own output file unless two runs start within the
    ''' same second.
    ''' </summary>
    Private Function GetDestinationFileName(ByVal reportName As String) As String

        Dim date1 As String
        Dim extension As String
        Dim fileName As String
        Dim time As String

        fileName = Path.GetFileNameWithoutExtension(reportName)
        extension = Path.GetExtension(reportName)
        date1 = Today.ToString("yyyyMMdd")
        time = Now().ToString("HHmmss")
        Return fileName & "_" & date1 & "_" & time & extension

    End Function

#End Region

#Region "Overrides"

    ''' <summary>
    ''' The base class uses this to open the report window maximized.
    ''' </summary>
    <CLSCompliant(False)> _
    Protected Overrides Function GetWindowState() As Excel.XlWindowState

        Return Excel.XlWindowState.xlMaximized

    End Function

#End Region

End Class
