' Builds the data for the high-cost vendor summary by vendor report. GetReportData is the entry
' point. For month-end runs it first works out the start and end dates from the process control
' month end. It then loads the state business rule thresholds, builds the heading, fiscal period
' and user name parameters, and fills a data set from SQL text stored in the database, with the
' dates and thresholds put into it. Every method that touches the database closes the shared
' DBHelper connection on exit unless a transaction is open. Other helpers create a vendor work
' table, flag vendors as high cost for the start month, and number rows within groups of equal
' values.
Imports WIC.Reporting.ReportParameter
Imports WIC.Reporting.ReportData
Imports WIC.Common
Imports WIC.Utilities
Public Class HighCostVendorSummaryByVendor
    Inherits VendorReportingBase

    ''' <summary>
    ''' Report file name that GetReportData attaches to the returned ReportData.
    ''' </summary>
    Private Const ReportFileName As String = "HighCostVndrSumByVndr.rpt"

    ''' <summary>
    ''' Column names for the report table built in GetDataset, which copies each one by name from
    ''' the query result, so the query must return columns with these names.
    ''' </summary>
    Private Const PeerGroupField As String = "PeerGroup"
    Private Const PeerGroupDescField As String = "PeerGroupDesc"
    Private Const VendorField As String = "VendorId"
    Private Const VendorDescField As String = "VendorDesc"
    Private Const FoodInstrumentTypeField As String = "FoodInstrumentType"
    Private Const RankField As String = "Rank"
    Private Const FINoField As String = "FINo"
    Private Const TotalValueField As String = "TotalVal"
    Private Const AverageValueField As String = "AvgValue"

    Private Const ItemsOnCheckTable As String = "ItemsOnCheck"
    Private Const FormulaTypeTable As String = "FormulaType"
    Private Const ReportHeadingParameter As String = "RPTHEADING"
    Private Const FiscalPeriodParameter As String = "FiscalPeriod"
    ''' <summary>
    ''' Business rule values kept as strings. GetBusinessRules loads each one only while it is still
    ''' empty, so an instance reads each value at most once per successful load.
    ''' </summary>
    Private mHiCostMinFoodItem As String = String.Empty
    Private mHiCostSumAvg As String = String.Empty
    Private mHiCostMinFI As String = String.Empty
    Private mUpdateHighRisk As Boolean = False
    ''' <summary>
    ''' Start and end dates are kept as strings. GetDataset and SetReportParms convert them with
    ''' Convert.ToDateTime and CDate, so they must hold parseable dates before GetReportData runs,
    ''' unless month-end mode fills them.
    ''' </summary>
    Private mStartDate As String = String.Empty
    Private mEndDate As String = String.Empty
    Private mTempTableName As String
#Region "Public Properties"

    Public Property StartDate() As String
        Get
            Return (mStartDate)
        End Get
        Set(ByVal Value As String)
            mStartDate = Value
        End Set
    End Property

    Public Property EndDate() As String
        Get
            Return (mEndDate)
        End Get
        Set(ByVal Value As String)
            mEndDate = Value
        End Set
    End Property

    Public Property UpdateHighRisk() As Boolean
        Get
            Return (mUpdateHighRisk)
        End Get
        Set(ByVal Value As Boolean)
            mUpdateHighRisk = Value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Runs the steps in a set order. The dates must exist before the fiscal period parameter and
    ''' the SQL date placeholders use them. The business rules must be loaded before GetDataset puts
    ''' them into the SQL text.
    ''' </summary>
    Public Function GetReportData() As WIC.Reporting.ReportData

        Dim lReportData As New WIC.Reporting.ReportData
        Dim lProcessControls As New ProcessControl
        Try
            Dim lSystemManager As New SystemManager
            lProcessControls = lSystemManager.GetProcessControlInformation()
            ' Only month-end runs overwrite the dates. Other callers must set StartDate and
            ' EndDate themselves.
            If mInvokedFrom = WIC.Common.InvokedFromTypeEnum.MonthEndReports Then
                mEndDate = Format(lProcessControls.CurrentMonthEndDate, StandardDateFormat)
                ' The start date is the first day of the month that holds the process control
                ' month end, so the range covers that one month.
                mStartDate = Format(WIC.Common.Utilities.GetMonthStartDate(Convert.ToDateTime(mEndDate)), StandardDateFormat)
            End If
            lSystemManager = Nothing

            GetBusinessRules()
            lReportData.SetReportParameters(SetReportParms())
            lReportData.SetReportData(GetDataset())
            lReportData.ReportName = ReportFileName
            Return (lReportData)
        Catch lEX As Exception
            Throw lEX
        Finally
            ' The connection is closed only outside a transaction, so a caller's open transaction
            ' keeps its connection across these calls.
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' The parameter shadows the field of the same name. The statement creates a nine-column table
    ''' under DBQualifier with the same names as the report column constants.
    ''' </summary>
    Private Sub CreateTempTable(ByVal mTempTableName As String)
        Try
            Dim mSqlStatement As String
            mSqlStatement = "CREATE TABLE " & DBQualifier & Trim(mTempTableName) & " ("
            mSqlStatement = mSqlStatement & "PeerGroup" & Space(1) & "VarChar(2) " & vbCrLf
            mSqlStatement = mSqlStatement & ",PeerGroupDesc" & Space(1) & "VarChar(50) " & vbCrLf
            mSqlStatement = mSqlStatement & ",VendorId" & Space(1) & "VarChar(6) " & vbCrLf
            mSqlStatement = mSqlStatement & ",VendorDesc" & Space(1) & "VarChar(50) " & vbCrLf
            mSqlStatement = mSqlStatement & ",FoodInstrumentType" & Space(1) & "VarChar(5) " & vbCrLf
            ' No line break follows this column, but the comma that starts the next column still
            ' separates them in the SQL.
            mSqlStatement = mSqlStatement & ",Rank" & Space(1) & "VarChar(6)"
            mSqlStatement = mSqlStatement & ",FINo" & Space(1) & "Numeric(6) " & vbCrLf
            mSqlStatement = mSqlStatement & ",TotalVal" & Space(1) & "Numeric(10,2) " & vbCrLf
            mSqlStatement = mSqlStatement & ",AvgValue" & Space(1) & "Numeric(10,2)) " & vbCrLf
            DBHelper.ExecuteNonQuery(mSqlStatement)
        Catch lEx As Exception
            Throw lEx
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Each lookup runs only while its field is empty or whitespace, so values set earlier are
    ''' kept. ExecuteScalar's result is assigned straight into a string field.
    ''' </summary>
    Public Sub GetBusinessRules()
        Try

            If mHiCostSumAvg.Trim = String.Empty Then
                mHiCostSumAvg = DBHelper.ExecuteScalar("SELECT Value FROM StateBusinessRules WHERE CategoryId='VNDR_HICOST_VNDR_SUM_AVG_PRICE_DIFF'")
            End If

            If mHiCostMinFI.Trim = String.Empty Then
                mHiCostMinFI = DBHelper.ExecuteScalar("SELECT Value FROM StateBusinessRules WHERE CategoryId='VNDR_HICOST_VNDR_SUM_MIN_NUM_FI'")
            End If
            If mHiCostMinFoodItem.Trim = String.Empty Then
                mHiCostMinFoodItem = DBHelper.ExecuteScalar("SELECT ExternalId AS HiCostMinFoodItem FROM ReferenceDictionary WHERE Category='HIGHCOSTMINFOODITEMS'")
            End If
        Catch lEx As Exception
            Throw lEx
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub


    ''' <summary>
    ''' Returns exactly three parameters in a fixed order: heading, fiscal period, user name.
    ''' </summary>
    Private Function SetReportParms() As WIC.Reporting.IReportParameter()

        Dim lReportParameter As New WIC.Reporting.ReportParameter
        Dim lReportParms() As WIC.Reporting.ReportParameter
        Try
            ' The throwaway instance only supplies the element type, which gives a three-slot
            ' ReportParameter array.
            lReportParms = Array.CreateInstance(lReportParameter.GetType(), 3)
            lReportParms(0) = New WIC.Reporting.ReportParameter
            lReportParms(0).Name = ReportHeadingParameter
            lReportParms(0).Value = mReportHeading
            lReportParms(1) = New WIC.Reporting.ReportParameter
            lReportParms(1).Name = FiscalPeriodParameter
            ' The fiscal period is the full month name of StartDate, a space, and its four-digit
            ' year. It comes from StartDate only, whatever EndDate holds.
            lReportParms(1).Value = MonthName(Month(CDate(StartDate)), False) & " " & CStr(Year(CDate(StartDate)))
            lReportParms(2) = New WIC.Reporting.ReportParameter
            lReportParms(2).Name = "USERNAME"
            ' A missing staff member becomes an empty string, so the USERNAME parameter never
            ' carries Nothing.
            If mStaffMember Is Nothing Then
                mStaffMember = ""
            End If
            lReportParms(2).Value = mStaffMember
        Catch lEx As Exception
            Throw
        End Try
        Return (lReportParms)

    End Function

    ''' <summary>
    ''' Marks HighCost = 'Y' and stamps MONTHEND as the modifier on VendorHighRisk rows whose vendor
    ''' appears in the given work table.
    ''' </summary>
    Private Sub UpdateVendorHighRisk(ByVal mTempTableName As String)
        Try
            Dim mUserID As String
            Dim lSqlStatement As String
            Try
                mUserID = "MONTHEND"
                lSqlStatement = "UPDATE " & DBQualifier & "VendorHighRisk V " & vbCrLf
                lSqlStatement = lSqlStatement & "SET HighCost = 'Y'" & vbCrLf
                lSqlStatement = lSqlStatement & ",ModifyUserID ='" & mUserID & "'" & vbCrLf
                lSqlStatement = lSqlStatement & ",ModifyDate = SYSDATE" & vbCrLf
                lSqlStatement = lSqlStatement & " WHERE EXISTS(" & vbCrLf
                lSqlStatement = lSqlStatement & "SELECT T.VendorId" & vbCrLf
                lSqlStatement = lSqlStatement & "FROM " & DBQualifier & mTempTableName & " T " & vbCrLf
                lSqlStatement = lSqlStatement & "WHERE T.VendorId = V.VendorID" & vbCrLf
                ' HighRiskMonth is compared as year followed by a two-digit month. For example,
                ' month 7 pads to 07, so the key is the four-digit year and then 07. This
                ' condition is inside EXISTS but refers to the outer row V, so it limits which
                ' vendor rows are updated.
                lSqlStatement = lSqlStatement & "AND V.HighRiskMonth = '" & Year(StartDate) & Month(StartDate).ToString.PadLeft(2, "0"c) & "')" & vbCrLf
                DBHelper.ExecuteNonQuery(lSqlStatement)

            Catch lEx As Exception
                Throw lEx
            End Try
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub


    Private Function GetDataset() As DataSet
        Dim lSqlStatement As String
        Dim lTempTable As DataTable
        Dim lColumn As DataColumn
        Dim lReportDataSet As New DataSet
        Dim lData As DataSet
        Dim lTempRow As DataRow
        Dim lDataRow As DataRow
        lTempTable = New DataTable()
        Try
            ' The query text comes from the database and contains literal placeholder tokens,
            ' which the following Replace calls fill in.
            lSqlStatement = CStr(DBHelper.ExecuteScalar("SELECT SQLTEXT FROM V_HIGH_COST_FOODINSTRUMENT_SUMMARY_BYVENDOR"))
            lSqlStatement = lSqlStatement.Replace("STARTDATE", Format(Convert.ToDateTime(mStartDate), StandardDateFormat))
            lSqlStatement = lSqlStatement.Replace("ENDDATE", Format(Convert.ToDateTime(mEndDate), StandardDateFormat))
            ' The thresholds are put in as raw text, so the stored SQL decides how they are quoted
            ' or used as numbers.
            lSqlStatement = lSqlStatement.Replace("PERCENTAGEDEFINEDINSBR", mHiCostSumAvg)
            lSqlStatement = lSqlStatement.Replace("MINFIDEFINEDINSTATEBUSINESSRULE", mHiCostMinFI)
            lData = DBHelper.ExecuteDataSet(lSqlStatement)

            ' The table name is carried with the data set handed to the report.
            lTempTable.TableName = "HighCostVndrSumByVndr_ttx"

            ' Create the Data Columns
            lColumn = New DataColumn
            lColumn.ColumnName = PeerGroupField
            lColumn.DataType = GetType(System.String)
            lColumn.MaxLength = 2
            lTempTable.Columns.Add(lColumn)

            lColumn = New DataColumn
            lColumn.ColumnName = PeerGroupDescField
            lColumn.DataType = GetType(System.String)
            lColumn.MaxLength = 50
            lTempTable.Columns.Add(lColumn)

            lColumn = New DataColumn
            lColumn.ColumnName = VendorField
            lColumn.DataType = GetType(System.String)
            lColumn.MaxLength = 6
            lTempTable.Columns.Add(lColumn)

            lColumn = New DataColumn
            lColumn.ColumnName = VendorDescField
            lColumn.DataType = GetType(System.String)
            lColumn.MaxLength = 50
            lTempTable.Columns.Add(lColumn)

            lColumn = New DataColumn
            lColumn.ColumnName = FoodInstrumentTypeField
            lColumn.DataType = GetType(System.String)
            lColumn.MaxLength = 10
            lTempTable.Columns.Add(lColumn)

            lColumn = New DataColumn
            lColumn.ColumnName = RankField
            lColumn.DataType = GetType(System.String)
            lColumn.MaxLength = 3
            lTempTable.Columns.Add(lColumn)

            lColumn = New DataColumn
            lColumn.ColumnName = FINoField
            lColumn.DataType = GetType(System.Int32)
            lTempTable.Columns.Add(lColumn)

            lColumn = New DataColumn
            lColumn.ColumnName = TotalValueField
            lColumn.DataType = GetType(System.Decimal)
            lTempTable.Columns.Add(lColumn)

            lColumn = New DataColumn
            ' These last three columns use literal names rather than the constants, and the query
            ' result must use them too.
            lColumn.ColumnName = "AVGPRICE"
            lColumn.DataType = GetType(Double)
            lTempTable.Columns.Add(lColumn)

            lColumn = New DataColumn
            lColumn.ColumnName = "PeerGroupAvg"
            lColumn.DataType = GetType(Double)
            lTempTable.Columns.Add(lColumn)

            lColumn = New DataColumn
            lColumn.ColumnName = "SHARED"
            lColumn.DataType = GetType(System.String)
            lColumn.MaxLength = 3
            lTempTable.Columns.Add(lColumn)

            ' Each source row is copied into a new report row by column name.
            For Each lTempRow In lData.Tables(0).Rows

                lDataRow = lTempTable.NewRow()
                ' The loop walks report columns by position, but only as far as the query's column
                ' count. If the query returns nine columns, PeerGroup through AVGPRICE are copied
                ' and PeerGroupAvg and SHARED stay null. Each name used must exist in the query
                ' result.
                For lCount As Integer = 0 To lData.Tables(0).Columns.Count - 1
                    lDataRow.Item(lTempTable.Columns(lCount).ColumnName) = lTempRow.Item(lTempTable.Columns(lCount).ColumnName)
                Next
                lTempTable.Rows.Add(lDataRow)
            Next

            lReportDataSet.Tables.Add(lTempTable)

            Return (lReportDataSet)
        Catch lEX As Exception
            Throw lEX
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' Sorts the first table's default view by fieldNameToRank and writes a counter into
    ''' rankFieldName. The counter starts at 1 for each new value and goes up by one for each
    ''' repeat, so sorted values A, A, B get 1, 2, 1. The rank column must already exist. The sort
    ''' order stays on the table's DefaultView after the call.
    ''' </summary>
    Public Shared Function GetDenseRank(ByVal dataSet As System.Data.DataSet, ByVal fieldNameToRank As String, ByVal rankFieldName As String) As System.Data.DataSet
        Dim rank As Integer = 1
        Dim firstTimeThrough As Boolean = True
        Dim currentRankValue As New Object()

        Dim dataView As System.Data.DataView

        dataView = dataSet.Tables(0).DefaultView
        dataView.Sort = fieldNameToRank

        For Each currentRow As Data.DataRowView In dataView
            If firstTimeThrough Then
                firstTimeThrough = False
                currentRankValue = currentRow(fieldNameToRank)
                rank = 1
            ElseIf currentRow(fieldNameToRank) = currentRankValue Then
                rank += 1
            Else
                rank = 1
                currentRankValue = currentRow(fieldNameToRank)
            End If

            ' Writing through the row view changes the underlying row in the caller's data set.
            currentRow(rankFieldName) = rank
        Next

        Return (dataView.DataViewManager.DataSet)
    End Function
End Class
