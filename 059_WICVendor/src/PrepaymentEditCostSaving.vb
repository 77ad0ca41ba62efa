' Builds the data and parameters for the prepayment edit cost savings report over a StartDate to
' EndDate range. GetReportData first builds the report parameters and then the dataset. The
' dataset's query text is not in this class: it is read from V_PREPAYMENT_EDIT_COST_SAVINGS, its
' STARTDT and ENDDT tokens are replaced, and its rows are copied into a typed table. Separately,
' CreateTempTable, InsertRecords and DropTempTable share mTempTableName to build, fill and drop a
' table of rejected, paid food instruments with their summed maximum prices. Both date properties
' must hold parseable date text before any of this runs.
Option Strict On

Imports WIC.Common
Imports CybeTia.DataAccess
Imports WIC.Utilities
Imports System.Data
Imports System.Data.SqlClient
Imports WIC.Common.Utilities
Imports WIC.LocalCache
Imports WIC.Reporting

Public Class PrepaymentEditCostSaving : Inherits VendorReportingBase

#Region "Private Member Variables"

    ''' <summary>
    ''' Names of the report parameters; FISCALPERIOD carries a year-and-month string taken from
    ''' StartDate.
    ''' </summary>
    Private Const ReportHeadingParameter As String = "RPTHEADING"
    Private Const FedFiscalYearParameter As String = "FISCALPERIOD"


    ''' <summary>
    ''' Output column names. The temp table DDL and the typed table built in GetDataset use the same
    ''' spellings, and GetDataset copies values by these names.
    ''' </summary>
    Private Const Peer_Group As String = "Peer_Group"
    Private Const Peer_Description As String = "Peer_Description"
    Private Const Vendor_Code As String = "Vendor_Code"
    Private Const FI_Number As String = "FI_Number"
    Private Const FI_Type As String = "FI_Type"
    Private Const Presentment_Amount As String = "Presentment_Amount"
    Private Const Actual_Amount As String = "Actual_Amount"
    Private Const Maximum_Amount As String = "Maximum_Amount"

    ''' <summary>
    ''' Source table and column names, matching those spelled out in the SQL text of InsertRecords.
    ''' </summary>
    Private Const PeerGroup As String = "PeerGroup"
    Private Const DESCRIPTION As String = "DESCRIPTION"
    Private Const VendorID As String = "VendorID"
    Private Const FOODINSTRUMENTID As String = "FOODINSTRUMENTID"
    Private Const FoodInstrumentType As String = "FoodInstrumentType"
    Private Const PresentmentAmt As String = "PresentmentAmt"
    Private Const PaidAmt As String = "PaidAmt"
    Private Const FoodInstrument As String = "FoodInstrument"
    Private Const FOODINSTRUMENTREJECTION As String = "FOODINSTRUMENTREJECTION"
    Private Const MaxPrice As String = "MaxPrice"
    Private Const FoodInstrumentItem As String = "FoodInstrumentItem"
    Private Const PeerGroupFoodItemHistory As String = "PeerGroupFoodItemHistory"
    Private Const PaidDate As String = "PaidDate"
    Private Const DISTRIBUTIONITEMID As String = "DISTRIBUTIONITEMID"
    Private Const CHANGEDTTIME As String = "CHANGEDTTIME"
    Private Const USERNAME As String = "USERNAME"

    ''' <summary>
    ''' Temp table name that CreateTempTable, InsertRecords and DropTempTable must all see with the
    ''' same value.
    ''' </summary>
    Private mTempTableName As String
    ''' <summary>
    ''' Filled by GetReportData with parameters and data; the same instance is returned on every
    ''' call.
    ''' </summary>
    Private mReportData As New ReportData
    ''' <summary>
    ''' Both dates are kept as text and parsed with Convert.ToDateTime or CDate under the current
    ''' culture only when the report is built, so an empty or unparseable value fails at that point.
    ''' </summary>
    Private mStartDate As String = String.Empty
    Private mEndDate As String = String.Empty
#End Region

#Region " Properties"

    Public Property StartDate() As String
        Get
            Return mStartDate
        End Get
        Set(ByVal value As String)
            mStartDate = value

        End Set
    End Property

    Public Property EndDate() As String
        Get
            Return mEndDate
        End Get
        Set(ByVal value As String)
            mEndDate = value

        End Set
    End Property
#End Region

#Region "Public Methods"


    ''' <summary>
    ''' Parameters are built before the dataset, so a bad StartDate throws from
    ''' CreateReportParameters before any query runs.
    ''' </summary>
    Public Function GetReportData() As ReportData
        Dim oSysMgr As New SystemManager()
        Try
            'Get the report parameters
            mReportData.SetReportParameters(CreateReportParameters())

            'Get the dataset
            mReportData.SetReportData(GetDataset)

            Return mReportData
        Catch eGeneric As Exception
            Throw eGeneric
        Finally
        End Try
    End Function

#End Region

#Region "Private Methods"

    ''' <summary>
    ''' The eight columns line up by position with the SELECT list in InsertRecords; the finished
    ''' statement is handed to the inherited CreateTable.
    ''' </summary>
    Private Sub CreateTempTable()
        Dim iRet As Integer

        Try
            Dim sSQLStmt As String = "CREATE TABLE " & DBQualifier & mTempTableName & " ( "
            sSQLStmt += "Peer_Group  VARCHAR (2), "
            sSQLStmt += "Peer_Description  VARCHAR(50), "
            sSQLStmt += "Vendor_Code  VARCHAR(6), "
            sSQLStmt += "FI_Number  VARCHAR(8), "
            sSQLStmt += "FI_Type VARCHAR(8), "
            sSQLStmt += "Presentment_Amount  NUMERIC(8,2), "
            sSQLStmt += "Actual_Amount NUMERIC(7,2), "
            sSQLStmt += "Maximum_Amount NUMERIC(8,2) "
            sSQLStmt += ") "
            CreateTable(sSQLStmt)
        Catch exp As Exception
            Throw exp
        End Try
    End Sub

    Private Sub InsertRecords()

        Try
            Dim sSQL As String
            Dim iCount As Integer = 0
            Dim dsRows As DataSet
            Dim iFrom As Integer
            Dim iTo As Integer
            Dim drRow As DataRow
            Dim drNewRow As DataRow
            Dim FoodInstrumentHistoryDataset As DataSet

            Try


                ' The INSERT has no column list, so the order of the SELECT list must match the
                ' temp table's column order. It inserts each rejected instrument paid in the range
                ' with a paid amount above zero, together with its peer group description and its
                ' summed maximum amount.
                sSQL = "INSERT INTO " & DBQualifier & mTempTableName & vbNewLine
                    sSQL &= " SELECT " & vbNewLine
                    sSQL &= " FI.PeerGroup" & vbNewLine
                    sSQL &= " ,PG.DESCRIPTION" & vbNewLine
                    sSQL &= " ,FI.VendorID" & vbNewLine
                    sSQL &= " ,FI.FOODINSTRUMENTID" & vbNewLine
                    sSQL &= " ,FI.FoodInstrumentType" & vbNewLine
                    sSQL &= " ,FI.PresentmentAmt" & vbNewLine
                    sSQL &= " ,FI.PaidAmt" & vbNewLine
                    sSQL &= " ,Tab_Maximum_Amount.Maximum_Amount" & vbNewLine
                    sSQL &= " FROM " & vbNewLine
                    sSQL &= "PeerGroup  PG " & vbNewLine
                    sSQL &= " ,FoodInstrument FI " & vbNewLine
                    ' DISTINCT makes an instrument with several rejection rows join only once, so
                    ' it is inserted once.
                    sSQL &= " ,(SELECT DISTINCT FOODINSTRUMENTID FROM FOODINSTRUMENTREJECTION) FR " & vbNewLine
                    ' For each instrument, this sums MaxPrice over every peer group price history
                    ' row for its items whose CHANGEDTTIME converts to a value on or before
                    ' EndDate. An instrument with no such rows drops out of the inner join.
                    sSQL &= " ,(SELECT FDI.FOODINSTRUMENTID" & vbNewLine
                    sSQL &= " ,SUM(PH.MaxPrice) AS Maximum_Amount " & vbNewLine
                    sSQL &= " FROM " & vbNewLine
                    sSQL &= "FoodInstrument  FDI " & vbNewLine
                    sSQL &= " ,FoodInstrumentItem  FIC " & vbNewLine
                    sSQL &= " ,PeerGroupFoodItemHistory PH " & vbNewLine
                    ' Doubling single quotes keeps the date text inside its SQL literal; BETWEEN
                    ' includes both end dates.
                    sSQL &= " WHERE FDI.PaidDate  BETWEEN '" & Replace(StartDate, "'", "''") & "' AND '" & Replace(EndDate, "'", "''") & "'" & vbNewLine
                    sSQL &= " AND FIC.FOODINSTRUMENTID=FDI.FOODINSTRUMENTID" & vbNewLine
                    sSQL &= " AND PH.PeerGroup=FDI.PeerGroup" & vbNewLine
                    sSQL &= " AND PH.DISTRIBUTIONITEMID=FIC.DISTRIBUTIONITEMID" & vbNewLine
                    sSQL &= "  AND Convert(DateTime,PH.CHANGEDTTIME)<= '" & Replace(EndDate, "'", "''") & "' " & vbNewLine
                    sSQL &= "  GROUP BY FDI.FOODINSTRUMENTID) Tab_Maximum_Amount " & vbNewLine
                    sSQL &= "  WHERE PG.PeerGroup= FI.PeerGroup" & vbNewLine
                    sSQL &= " AND FI.PaidDate BETWEEN '" & Replace(StartDate, "'", "''") & "' AND '" & Replace(EndDate, "'", "''") & "'" & vbNewLine
                    sSQL &= " AND FR.FOODINSTRUMENTID=FI.FOODINSTRUMENTID" & vbNewLine
                    sSQL &= " AND Tab_Maximum_Amount.FOODINSTRUMENTID=FI.FOODINSTRUMENTID" & vbNewLine
                    sSQL &= " AND FI.PaidAmt>0 " & vbNewLine
                    sSQL &= " ORDER BY PG.PeerGroup" & vbNewLine
                    sSQL &= " ,FI.VendorID" & vbNewLine
                    sSQL &= " ,FI.FOODINSTRUMENTID" & vbNewLine

                DBHelper.ExecuteNonQuery(sSQL)

            Catch eGeneralException As Exception
                Throw eGeneralException
            End Try
        Finally

            ' The connection is closed only when no transaction is open, so a caller's transaction
            ' keeps its connection.
            If Not (DBHelper.inTransaction) AndAlso (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                DBHelper.DatabaseConnection.Close()
            End If


        End Try
    End Sub

    ''' <summary>
    ''' Returns three parameters: the heading, the fiscal period, and the user name from the
    ''' inherited staff member field.
    ''' </summary>
    Private Function CreateReportParameters() As ReportParameter()

        Dim oParameter As New ReportParameter
        Dim sSQL As String
        Dim mBatchUsername As String
        Try
            Dim oParams(2) As ReportParameter

            oParams(0) = New ReportParameter
            oParams(0).Name = ReportHeadingParameter
            oParams(0).Value = mReportHeading

            oParams(1) = New ReportParameter
            oParams(1).Name = FedFiscalYearParameter
            ' StartDate is parsed twice; the month is left-padded, so month 7 becomes "07" after
            ' the four year digits, giving a six-character value.
            oParams(1).Value = Convert.ToDateTime(StartDate).Year.ToString() & Convert.ToDateTime(StartDate).Month.ToString().PadLeft(2, "0"c)

            oParams(2) = New ReportParameter
            oParams(2).Name = USERNAME
            oParams(2).Value = mStaffMember

            Return oParams
        Catch eGeneric As Exception
            Throw eGeneric
        End Try
    End Function

    ''' <summary>
    ''' Reads SQLTEXT from V_PREPAYMENT_EDIT_COST_SAVINGS, runs it with the dates filled in, then
    ''' copies its rows into PrePaymentEditCostSavings_ttx with the column types the report layout
    ''' expects.
    ''' </summary>
    Private Function GetDataset() As DataSet

        Try

            Dim oDs As DataSet
            Dim sSQL As String

            sSQL = CStr(DBHelper.ExecuteScalar("select SQLTEXT from V_PREPAYMENT_EDIT_COST_SAVINGS"))

            ' Every occurrence of STARTDT and ENDDT is replaced with the date's short form under
            ' the current culture, so the stored text must place those tokens where the server can
            ' read that format.
            sSQL = sSQL.Replace("STARTDT", CDate(StartDate).ToShortDateString)
            sSQL = sSQL.Replace("ENDDT", CDate(EndDate).ToShortDateString)


            oDs = DBHelper.ExecuteDataSet(sSQL)

            Dim ods1 As New DataSet
            Dim odt As New DataTable
            Dim col As DataColumn
            Dim ndr As DataRow
            Dim drv As DataRow
            Dim i As Integer
            odt.TableName = "PrePaymentEditCostSavings_ttx"

            col = New DataColumn
            col.ColumnName = Peer_Group
            col.DataType = GetType(String)
            col.MaxLength = 2
            odt.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = Peer_Description
            col.DataType = GetType(String)
            col.MaxLength = 50
            odt.Columns.Add(col)


            col = New DataColumn
            col.ColumnName = Vendor_Code
            col.DataType = GetType(String)
            col.MaxLength = 6
            odt.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = FI_Number
            col.DataType = GetType(String)
            col.MaxLength = 8
            odt.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = FI_Type
            col.DataType = GetType(String)
            col.MaxLength = 8
            odt.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = Presentment_Amount
            col.DataType = GetType(Double)
            odt.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = Actual_Amount
            col.DataType = GetType(Double)
            odt.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = Maximum_Amount
            col.DataType = GetType(Double)
            odt.Columns.Add(col)


            ' The loop bound is the source column count while the names come from odt. The stored
            ' query must therefore return no more than these eight columns, each with a matching
            ' name; a missing name or a ninth column throws.
            For Each drv In oDs.Tables(0).Rows
                ndr = odt.NewRow
                For i = 0 To oDs.Tables(0).Columns.Count - 1
                    ' Assigning into typed columns converts the amounts to Double, and a string
                    ' longer than its column's MaxLength is rejected.
                    ndr.Item(odt.Columns(i).ColumnName) = drv.Item(odt.Columns(i).ColumnName)
                Next

                odt.Rows.Add(ndr)
            Next

            ods1.Tables.Add(odt)
            Return ods1


        Catch ex As Exception
            Throw ex
        Finally
            ' Same rule as in InsertRecords: the connection stays open while a transaction is
            ' active.
            If Not (DBHelper.inTransaction) AndAlso (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try
    End Function

    ''' <summary>
    ''' The name is trimmed before the drop, so padding in mTempTableName does not change which
    ''' table is dropped.
    ''' </summary>
    Private Sub DropTempTable()
        'Drop temp table
        DropTable(mTempTableName.Trim)
    End Sub

#End Region


End Class
