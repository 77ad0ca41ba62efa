' Builds a per-vendor report of food instruments processed and rejected in a date range, broken
' down by up to nine rejection reasons. GetReportData runs the steps in a fixed order: it gets a
' temp table name, creates the table, fills it with one aggregated row per vendor, builds the
' report parameters, copies the temp rows into a typed DataSet, and finally drops the table.
' InsertRecords must run before CreateReportParameters because it loads the rejection codes and
' descriptions into mRCode, which both the SQL columns and the parameters read. The temp table
' definition, the INSERT's SELECT list and the DataTable in GetDataset share the same sixteen
' columns in the same order.
Imports System.Data.SqlClient
Imports WIC.Utilities
Imports WIC.Reporting
Imports WIC.DataAccess
Imports System.Data

''' <summary>
''' Callers set StartDate and EndDate, then call GetReportData. The instance keeps the temp table
''' name and rejection codes between the steps of that call.
''' </summary>
Public Class VendorErrorAnalysis
    Inherits VendorReportingBase

#Region " Parameter Constants "

    ''' <summary>
    ''' Names under which values are passed to the report. Codes and descriptions are numbered 1 to
    ''' 9 to match NUMBERREJECTED1 to NUMBERREJECTED9.
    ''' </summary>
    Private Const ReportHeadingParameter As String = "RPTHEADING"
    Private Const FedFiscalYearParameter As String = "FISCALPERIOD"
    Private Const RejectionCode1Parameter As String = "REJECTIONCODE1"
    Private Const RejectionCode2Parameter As String = "REJECTIONCODE2"
    Private Const RejectionCode3Parameter As String = "REJECTIONCODE3"
    Private Const RejectionCode4Parameter As String = "REJECTIONCODE4"
    Private Const RejectionCode5Parameter As String = "REJECTIONCODE5"
    Private Const RejectionCode6Parameter As String = "REJECTIONCODE6"
    Private Const RejectionCode7Parameter As String = "REJECTIONCODE7"
    Private Const RejectionCode8Parameter As String = "REJECTIONCODE8"
    Private Const RejectionCode9Parameter As String = "REJECTIONCODE9"
    Private Const RejectionDesc1Parameter As String = "REJECTIONDESC1"
    Private Const RejectionDesc2Parameter As String = "REJECTIONDESC2"
    Private Const RejectionDesc3Parameter As String = "REJECTIONDESC3"
    Private Const RejectionDesc4Parameter As String = "REJECTIONDESC4"
    Private Const RejectionDesc5Parameter As String = "REJECTIONDESC5"
    Private Const RejectionDesc6Parameter As String = "REJECTIONDESC6"
    Private Const RejectionDesc7Parameter As String = "REJECTIONDESC7"
    Private Const RejectionDesc8Parameter As String = "REJECTIONDESC8"
    Private Const RejectionDesc9Parameter As String = "REJECTIONDESC9"

#End Region

#Region "Private Constants specific to this report"
    ''' <summary>
    ''' Column names shared by the temp table definition, the INSERT query aliases and the DataTable
    ''' built in GetDataset.
    ''' </summary>
    Private Const VENDORID As String = "VENDORID"
    Private Const TRADENAME As String = "TRADENAME"
    Private Const PHYSICALCITY As String = "PHYSICALCITY"
    Private Const DOLLARSPROCESSED As String = "DOLLARSPROCESSED"
    Private Const NUMBERPROCESSED As String = "NUMBERPROCESSED"
    Private Const NUMBERREJECTED As String = "NUMBERREJECTED"
    Private Const NUMBERREJECTED1 As String = "NUMBERREJECTED1"
    Private Const NUMBERREJECTED2 As String = "NUMBERREJECTED2"
    Private Const NUMBERREJECTED3 As String = "NUMBERREJECTED3"
    Private Const NUMBERREJECTED4 As String = "NUMBERREJECTED4"
    Private Const NUMBERREJECTED5 As String = "NUMBERREJECTED5"
    Private Const NUMBERREJECTED6 As String = "NUMBERREJECTED6"
    Private Const NUMBERREJECTED7 As String = "NUMBERREJECTED7"
    Private Const NUMBERREJECTED8 As String = "NUMBERREJECTED8"
    Private Const NUMBERREJECTED9 As String = "NUMBERREJECTED9"
    Private Const PERCENTREJECTED As String = "PERCENTREJECTED"
    ''' <summary>
    ''' Holds, in quoted SQL literal form, the same vendor ID that the INSERT query writes inline as
    ''' the ISNULL default for a missing vendor.
    ''' </summary>
    Private Const DEFAULT_VENDORID As String = "'000000'"

    Private Const FOODINSTRUMENTID As String = "FOODINSTRUMENTID"
    Private Const PaidAmt As String = "PaidAmt"
    Private Const Rejected As String = "Rejected"
    Private Const RejectionCode As String = "RejectionCode"
    Private Const FoodInstrument As String = "FoodInstrument"
    Private Const RejectionDate As String = "RejectionDate"
    Private Const FoodInstrumentRejection As String = "FoodInstrumentRejection"
    Private Const PaidDate As String = "PaidDate"
    Private Const SERIALNO As String = "SERIALNO"
    Private Const PresentmentAmt As String = "PresentmentAmt"


#End Region
#Region "Private Variables"

    ''' <summary>
    ''' Set at the start of each GetReportData call. An empty value makes GetReportData skip all
    ''' work and makes DropTempTable do nothing.
    ''' </summary>
    Private mTempTableName As String
    Private mReportData As New ReportData
    Private mFedFiscalYr As String
    ''' <summary>
    ''' Rows 0 to 8 hold the first nine REJECTREASON entries in ExternalID order, with the code in
    ''' column 1 and the description in column 2. Row i feeds NUMBERREJECTED(i+1) and the parameter
    ''' pair numbered i+1.
    ''' </summary>
    Private mRCode(10, 2) As String

#End Region
#Region "Overridden Properties of base class"

#End Region
#Region "Public Properties"

    ''' <summary>
    ''' Start of the inclusive date range. It goes into SQL as a quoted literal with single quotes
    ''' doubled, and it is also parsed by Convert.ToDateTime for the fiscal period parameter, so it
    ''' must be a date string both can read.
    ''' </summary>
    Private mStartDate As String = String.Empty
    Public Property StartDate() As String
        Get
            Return mStartDate
        End Get
        Set(ByVal value As String)
            mStartDate = value
        End Set
    End Property

    ''' <summary>
    ''' End of the inclusive range. It is used in both the paid-date test and the rejection-date
    ''' test.
    ''' </summary>
    Private mEndDate As String = String.Empty
    Public Property EndDate() As String
        Get
            Return mEndDate
        End Get
        Set(ByVal value As String)
            mEndDate = value
        End Set
    End Property

#End Region
#Region "Main ETL Methods: Transform + Load"

    ''' <summary>
    ''' Returns the same ReportData instance each time. If no temp table name is obtained, it comes
    ''' back without its parameters or data being set.
    ''' </summary>
    Public Function GetReportData() As ReportData
        Dim mSystemManager As New WIC.Utilities.SystemManager
        Try
            mTempTableName = mSystemManager.GetTempTableName
            If Len(mTempTableName) > 0 Then
                CreateTempTable()
                InsertRecords()
                ' Must follow InsertRecords, which fills mRCode for the rejection code and
                ' description parameters.
                mReportData.SetReportParameters(CreateReportParameters())
                mReportData.SetReportData(GetDataset())
            End If
            Return mReportData
        Catch myEx As Exception
            ' Rethrows to the caller. The Finally block still runs first and drops the temp table.
            Throw myEx
        Finally
            ' Runs on success and failure alike, so the temp table is not left behind after an
            ' error in any step.
            DropTempTable()
        End Try
    End Function

#End Region
#Region "Private Methods supporting the ETL process"

    Private Sub CreateTempTable()
        Try
            Dim mCreateTable As String
            ' The column order here must match the SELECT list in InsertRecords, because that
            ' INSERT gives no column list and maps values by position.
            mCreateTable = "CREATE TABLE " & DBQualifier & mTempTableName & " ( "

            mCreateTable = mCreateTable & VENDORID & Space(1) & "VARCHAR (6), "
            mCreateTable = mCreateTable & TRADENAME & Space(1) & "VARCHAR(50), "
            mCreateTable = mCreateTable & PHYSICALCITY & Space(1) & "VARCHAR (30), "
            ' NUMERIC(11,2) holds totals up to 999,999,999.99.
            mCreateTable = mCreateTable & DOLLARSPROCESSED & Space(1) & "NUMERIC(11,2), "
            mCreateTable = mCreateTable & NUMBERPROCESSED & Space(1) & "NUMERIC(9), "
            mCreateTable = mCreateTable & NUMBERREJECTED & Space(1) & "NUMERIC(9), "
            mCreateTable = mCreateTable & NUMBERREJECTED1 & Space(1) & "NUMERIC(9), "
            mCreateTable = mCreateTable & NUMBERREJECTED2 & Space(1) & "NUMERIC(9), "
            mCreateTable = mCreateTable & NUMBERREJECTED3 & Space(1) & "NUMERIC(9), "
            mCreateTable = mCreateTable & NUMBERREJECTED4 & Space(1) & "NUMERIC(9), "
            mCreateTable = mCreateTable & NUMBERREJECTED5 & Space(1) & "NUMERIC(9), "
            mCreateTable = mCreateTable & NUMBERREJECTED6 & Space(1) & "NUMERIC(9), "
            mCreateTable = mCreateTable & NUMBERREJECTED7 & Space(1) & "NUMERIC(9), "
            mCreateTable = mCreateTable & NUMBERREJECTED8 & Space(1) & "NUMERIC(9), "
            mCreateTable = mCreateTable & NUMBERREJECTED9 & Space(1) & "NUMERIC(9), "
            ' NUMERIC(5,2) holds values up to 999.99, which covers a rate of 100.00.
            mCreateTable = mCreateTable & PERCENTREJECTED & Space(1) & "NUMERIC(5,2) "
            mCreateTable = mCreateTable & ") "
            CreateTable(mCreateTable)
        Catch myEx As Exception
            Throw myEx
        End Try
    End Sub

    Private Sub InsertRecords()

        Dim ds As New DataSet

        Dim mSelectCommand As String

        Try

            Dim i As Integer

            ' TOP 9 with ORDER BY ExternalID takes the nine lowest ExternalID values. Any further
            ' rejection reasons get no column of their own.
            mSelectCommand = "SELECT top 9 " & vbCrLf
            mSelectCommand += "ExternalID" & vbCrLf
            mSelectCommand += ", Description" & vbCrLf
            mSelectCommand += " FROM " & vbCrLf
            mSelectCommand += DBQualifier & "ReferenceDictionary" & vbCrLf
            mSelectCommand += " WHERE "
            mSelectCommand += "Category = 'REJECTREASON'" & vbCrLf
            mSelectCommand += " ORDER BY ExternalID" & vbCrLf

            ds = DBHelper.ExecuteDataSet(mSelectCommand)

            ' With fewer than nine rows, the remaining mRCode slots keep their default value, and
            ' the query below still builds all nine columns from them.
            For i = 0 To ds.Tables(0).Rows.Count - 1
                mRCode(i, 1) = ds.Tables(0).DefaultView.Item(i).Item(0)
                mRCode(i, 2) = ds.Tables(0).DefaultView.Item(i).Item(1)


            Next


            ' The inner query M reduces FoodInstrument, joined to its rejection rows, to one row
            ' per vendor and instrument. The outer query sums those rows per vendor and attaches
            ' the trade name and city.
            mSelectCommand = "INSERT INTO " & DBQualifier & mTempTableName & vbCrLf
            mSelectCommand += "SELECT "
            mSelectCommand += "M.VENDORID, " & vbCrLf
            mSelectCommand += "V.TRADENAME, " & vbCrLf

            mSelectCommand += "V.PHYSICALCITY," & vbCrLf
            mSelectCommand += " SUM(M.DOLLARSPROCESSED) as DOLLARSPROCESSED," & vbCrLf
            mSelectCommand += " SUM(M.NUMBERPROCESSED)AS NUMBERPROCESSED," & vbCrLf
            mSelectCommand += " SUM(M.NUMBERREJECTED) AS NUMBERREJECTED," & vbCrLf
            mSelectCommand += " SUM(M.NUMBERREJECTED1)AS NUMBERREJECTED1," & vbCrLf
            mSelectCommand += " SUM(M.NUMBERREJECTED2)AS NUMBERREJECTED2," & vbCrLf
            mSelectCommand += " SUM(M.NUMBERREJECTED3)AS NUMBERREJECTED3," & vbCrLf
            mSelectCommand += " SUM(M.NUMBERREJECTED4)AS NUMBERREJECTED4," & vbCrLf
            mSelectCommand += " SUM(M.NUMBERREJECTED5)AS NUMBERREJECTED5," & vbCrLf
            mSelectCommand += " SUM(M.NUMBERREJECTED6)AS NUMBERREJECTED6," & vbCrLf
            mSelectCommand += " SUM(M.NUMBERREJECTED7)AS NUMBERREJECTED7," & vbCrLf
            mSelectCommand += " SUM(M.NUMBERREJECTED8)AS NUMBERREJECTED8," & vbCrLf
            mSelectCommand += "  SUM(M.NUMBERREJECTED9)AS NUMBERREJECTED9," & vbCrLf
            ' Multiplying by 1.0 forces decimal division. For example, 3 rejected of 40 processed
            ' gives 3.0 / 40 = 0.075, times 100 = 7.5, rounded to 7.50.
            mSelectCommand += " ROUND((SUM(M.NUMBERREJECTED) * 1.0 / SUM(M.NUMBERPROCESSED)) * 100,2) " & vbCrLf

            mSelectCommand += " FROM " & vbCrLf
            mSelectCommand += DBQualifier & "v_Vendor" & Space(1) & "V " & vbCrLf
            ' The RIGHT OUTER JOIN keeps every vendor from M even when v_Vendor has no matching
            ' row. In that case TRADENAME and PHYSICALCITY come out null.
            mSelectCommand += " RIGHT OUTER JOIN " & vbCrLf
            ' ISNULL labels instruments without a vendor as 000000 so that they report under one
            ' ID.
            mSelectCommand += " (SELECT Isnull(FI.VENDORID,'000000') AS VENDORID," & vbCrLf
            mSelectCommand += " FI.FOODINSTRUMENTID, " & vbCrLf
            mSelectCommand += " MAX(FI.PaidAmt) AS DOLLARSPROCESSED," & vbCrLf
            ' The counts are taken after the join to FoodInstrumentRejection. An instrument
            ' with two rejection rows still counts once here, and its PaidAmt is taken
            ' once into DOLLARSPROCESSED.
            mSelectCommand += " COUNT(DISTINCT FI.FOODINSTRUMENTID) AS NUMBERPROCESSED, " & vbCrLf
            ' MAX over the joined rows gives 1 if the instrument is flagged rejected and 0
            ' otherwise. The outer SUM therefore counts rejected instruments, not rejection rows.
            mSelectCommand += " MAX(CASE WHEN (FI.Rejected = 'Y') THEN 1 " & vbCrLf
            mSelectCommand += "          ELSE 0 " & vbCrLf
            mSelectCommand += " END ) AS NUMBERREJECTED " & vbCrLf

            'FIP 111154 & 113320


            For i = 0 To 8
                ' Each reason column counts the joined rejection rows carrying that code, so an
                ' instrument rejected for two listed codes adds 1 to each of two columns. The
                ' codes come from the dictionary query and have single quotes doubled before going
                ' into the literal.
                mSelectCommand += ", SUM(CASE WHEN (FI.Rejected= 'Y' AND R.RejectionCode = '" & Replace(mRCode(i, 1), "'", "''") & "' ) THEN 1 " & vbCrLf
                mSelectCommand += "       ELSE 0 " & vbCrLf
                mSelectCommand += " END ) AS " & "NUMBERREJECTED" & (i + 1) & vbCrLf

            Next

            mSelectCommand += ""

            mSelectCommand += " FROM " & vbCrLf
            mSelectCommand += DBQualifier & "FoodInstrument FI Left Outer Join " & vbCrLf
            mSelectCommand += " FoodInstrumentRejection R " & vbCrLf
            mSelectCommand += " On FI.FOODINSTRUMENTID = R.FOODINSTRUMENTID " & vbCrLf
            mSelectCommand += " WHERE " & vbCrLf
            ' Picks instruments paid within the range, or unpaid instruments whose rejection date
            ' falls in it. BETWEEN includes both end dates.
            mSelectCommand += " (FI.PaidDate BETWEEN '" & Replace(StartDate, "'", "''") & "' AND '" & Replace(EndDate, "'", "''") & "')" & vbCrLf
            mSelectCommand += " OR (FI.PAIDDATE IS NULL AND R.REJECTIONDATE  BETWEEN '" & Replace(StartDate, "'", "''") & "' AND '" & Replace(EndDate, "'", "''") & "')" & vbCrLf
            mSelectCommand += " AND FI.VENDORID IS NOT NULL "
            ' Grouping by instrument as well as vendor gives one row per instrument, which the
            ' outer GROUP BY then sums per vendor.
            mSelectCommand += " GROUP BY FI.VENDORID, FI.FOODINSTRUMENTID )  " & vbCrLf
            mSelectCommand += " M ON  M.VENDORID = V.VENDORID  GROUP BY M.VENDORID, V.TRADENAME, V.PHYSICALCITY"

            ' Runs as a single INSERT ... SELECT on the server. Nothing is read back here;
            ' GetDataset reads the result later.
            DBHelper.ExecuteNonQuery(mSelectCommand)

        Catch myEx As Exception
            Throw myEx
        Finally
            ' Closes the shared connection only when DBHelper reports no open transaction.
            ' Otherwise the connection stays open for the transaction's later commands.
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try
    End Sub

    Private Function CreateReportParameters() As ReportParameter()
        Dim myReportParameters As New ReportParameter
        Dim Parameters As ReportParameter()

        Try

            ' Twenty-one slots: the heading at 0, the fiscal period at 1, nine code and
            ' description pairs at indexes 2 to 19, and the user name at 20.
            Parameters = Array.CreateInstance(myReportParameters.GetType, 21)

            Parameters(0) = New ReportParameter
            With Parameters(0)
                .Name = ReportHeadingParameter
                .Value = mReportHeading
            End With

            Parameters(1) = New ReportParameter
            With Parameters(1)
                .Name = FedFiscalYearParameter
                ' The value is the year followed by the two-digit month of StartDate, so a start
                ' in March of year Y gives Y followed by 03. A StartDate that does not parse
                ' throws here, after the rows have already been inserted.
                .Value = Convert.ToDateTime(StartDate).Year.ToString() & Convert.ToDateTime(StartDate).Month.ToString.PadLeft(2, "0"c)
            End With

            Parameters(2) = New ReportParameter
            With Parameters(2)
                .Name = RejectionCode1Parameter
                ' The code and description for reason n come from row n-1 of mRCode, matching the
                ' NUMBERREJECTED column with the same number.
                .Value = mRCode(0, 1)
            End With

            Parameters(3) = New ReportParameter
            With Parameters(3)
                .Name = RejectionDesc1Parameter
                .Value = mRCode(0, 2)
            End With

            Parameters(4) = New ReportParameter
            With Parameters(4)
                .Name = RejectionCode2Parameter
                .Value = mRCode(1, 1)
            End With

            Parameters(5) = New ReportParameter
            With Parameters(5)
                .Name = RejectionDesc2Parameter
                .Value = mRCode(1, 2)
            End With
            Parameters(6) = New ReportParameter
            With Parameters(6)
                .Name = RejectionCode3Parameter
                .Value = mRCode(2, 1)
            End With

            Parameters(7) = New ReportParameter
            With Parameters(7)
                .Name = RejectionDesc3Parameter
                .Value = mRCode(2, 2)
            End With

            Parameters(8) = New ReportParameter
            With Parameters(8)
                .Name = RejectionCode4Parameter
                .Value = mRCode(3, 1)
            End With

            Parameters(9) = New ReportParameter
            With Parameters(9)
                .Name = RejectionDesc4Parameter
                .Value = mRCode(3, 2)
            End With
            Parameters(10) = New ReportParameter
            With Parameters(10)
                .Name = RejectionCode5Parameter
                .Value = mRCode(4, 1)
            End With

            Parameters(11) = New ReportParameter
            With Parameters(11)
                .Name = RejectionDesc5Parameter
                .Value = mRCode(4, 2)
            End With
            Parameters(12) = New ReportParameter
            With Parameters(12)
                .Name = RejectionCode6Parameter
                .Value = mRCode(5, 1)
            End With

            Parameters(13) = New ReportParameter
            With Parameters(13)
                .Name = RejectionDesc6Parameter
                .Value = mRCode(5, 2)
            End With
            Parameters(14) = New ReportParameter
            With Parameters(14)
                .Name = RejectionCode7Parameter
                .Value = mRCode(6, 1)
            End With

            Parameters(15) = New ReportParameter
            With Parameters(15)
                .Name = RejectionDesc7Parameter
                .Value = mRCode(6, 2)
            End With
            Parameters(16) = New ReportParameter
            With Parameters(16)
                .Name = RejectionCode8Parameter
                .Value = mRCode(7, 1)
            End With

            Parameters(17) = New ReportParameter
            With Parameters(17)
                .Name = RejectionDesc8Parameter
                .Value = mRCode(7, 2)
            End With
            Parameters(18) = New ReportParameter
            With Parameters(18)
                .Name = RejectionCode9Parameter
                .Value = mRCode(8, 1)
            End With

            Parameters(19) = New ReportParameter
            With Parameters(19)
                .Name = RejectionDesc9Parameter
                .Value = mRCode(8, 2)
            End With
            Parameters(20) = New ReportParameter
            With Parameters(20)
                ' Passed under a literal name rather than one of the parameter constants above.
                .Name = "USERNAME"
                .Value = mStaffMember
            End With

            ' Assigning to the function name sets the return value once all twenty-one slots are
            ' filled.
            CreateReportParameters = Parameters

        Catch myEx As Exception
            Throw myEx
        End Try
    End Function

    Private Function GetDataset() As DataSet
        Dim dsTemp As DataSet
        Dim dcTemp As DataColumn
        Dim myDataSet As DataSet
        Dim myTable As DataTable
        Dim myNewRow As DataRow
        Dim myCurrentRow As DataRow
        Dim i As Integer

        Try
            ' Reads back every vendor row the INSERT produced. SELECT * returns the columns in the
            ' order CreateTempTable declared them.
            dsTemp = DBHelper.ExecuteDataSet("SELECT * FROM " & DBQualifier & mTempTableName)

            myDataSet = New DataSet

            '---  Create a DataTable for the form  ---
            myTable = New DataTable
            ' Builds a typed table whose columns mirror the temp table, so that values arrive as
            ' String or Double.
            myTable.TableName = "VENDORERRORANALYSIS"

            '---  Add column definitions to the table  ---

            '---  Setup column VENDORID ---
            dcTemp = New DataColumn
            dcTemp.ColumnName = VENDORID
            dcTemp.DataType = GetType(String)
            ' MaxLength matches the VARCHAR widths in the temp table, so values that fit there
            ' also fit here.
            dcTemp.MaxLength = 6
            myTable.Columns.Add(dcTemp)

            '---  Setup column TRADENAME ---
            dcTemp = New DataColumn
            dcTemp.ColumnName = TRADENAME

            dcTemp.DataType = GetType(String)
            dcTemp.MaxLength = 50
            myTable.Columns.Add(dcTemp)

            '---  Setup column PHYSICALCITY ---
            dcTemp = New DataColumn
            dcTemp.ColumnName = PHYSICALCITY

            dcTemp.DataType = GetType(String)
            dcTemp.MaxLength = 30
            myTable.Columns.Add(dcTemp)

            'Setup column DOLLARSPROCESSED 
            dcTemp = New DataColumn
            dcTemp.ColumnName = DOLLARSPROCESSED

            ' Every numeric column is Double, so the NUMERIC values from SQL are converted when
            ' copied.
            dcTemp.DataType = GetType(Double)

            myTable.Columns.Add(dcTemp)

            'Setup column NUMBERPROCESSED
            dcTemp = New DataColumn
            dcTemp.ColumnName = NUMBERPROCESSED

            dcTemp.DataType = GetType(Double)

            myTable.Columns.Add(dcTemp)

            'Setup column NUMBEREJECTED
            dcTemp = New DataColumn
            dcTemp.ColumnName = NUMBERREJECTED

            dcTemp.DataType = GetType(Double)

            myTable.Columns.Add(dcTemp)

            'Setup column NUMBEREJECTED1
            dcTemp = New DataColumn
            dcTemp.ColumnName = NUMBERREJECTED1

            dcTemp.DataType = GetType(Double)

            myTable.Columns.Add(dcTemp)


            'Setup column NUMBEREJECTED2
            dcTemp = New DataColumn
            dcTemp.ColumnName = NUMBERREJECTED2

            dcTemp.DataType = GetType(Double)

            myTable.Columns.Add(dcTemp)

            'Setup column NUMBEREJECTED3
            dcTemp = New DataColumn
            dcTemp.ColumnName = NUMBERREJECTED3

            dcTemp.DataType = GetType(Double)

            myTable.Columns.Add(dcTemp)

            'Setup column NUMBEREJECTED4
            dcTemp = New DataColumn
            dcTemp.ColumnName = NUMBERREJECTED4

            dcTemp.DataType = GetType(Double)

            myTable.Columns.Add(dcTemp)

            'Setup column NUMBEREJECTED5
            dcTemp = New DataColumn
            dcTemp.ColumnName = NUMBERREJECTED5

            dcTemp.DataType = GetType(Double)

            myTable.Columns.Add(dcTemp)

            'Setup column NUMBEREJECTED6
            dcTemp = New DataColumn
            dcTemp.ColumnName = NUMBERREJECTED6

            dcTemp.DataType = GetType(Double)

            myTable.Columns.Add(dcTemp)

            'Setup column NUMBEREJECTED7
            dcTemp = New DataColumn
            dcTemp.ColumnName = NUMBERREJECTED7

            dcTemp.DataType = GetType(Double)

            myTable.Columns.Add(dcTemp)

            'Setup column NUMBEREJECTED8
            dcTemp = New DataColumn
            dcTemp.ColumnName = NUMBERREJECTED8

            dcTemp.DataType = GetType(Double)

            myTable.Columns.Add(dcTemp)

            'Setup column NUMBEREJECTED9
            dcTemp = New DataColumn
            dcTemp.ColumnName = NUMBERREJECTED9

            dcTemp.DataType = GetType(Double)

            myTable.Columns.Add(dcTemp)

            'Setup column PERCENTREJECTED
            dcTemp = New DataColumn
            dcTemp.ColumnName = PERCENTREJECTED

            dcTemp.DataType = GetType(Double)

            myTable.Columns.Add(dcTemp)


            ' Copies the data row by row. The inner loop takes its count from the temp table's
            ' columns but names from myTable.Columns, so both must hold the same sixteen columns
            ' in the same order.
            For Each myCurrentRow In dsTemp.Tables(0).Rows
                myNewRow = myTable.NewRow()
                For i = 0 To dsTemp.Tables(0).Columns.Count - 1
                    ' Values are matched by column name. Nulls, such as a missing trade name, pass
                    ' through as DBNull.
                    myNewRow(myTable.Columns(i).ColumnName) = myCurrentRow(myTable.Columns(i).ColumnName)
                Next
                myTable.Rows.Add(myNewRow)
            Next

            myDataSet.Tables.Add(myTable)

            Return myDataSet
        Catch myEx As Exception
            Throw myEx
        Finally
            ' Follows the same connection rule as InsertRecords, leaving the connection open while
            ' a transaction is active.
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try
    End Function

    Private Sub DropTempTable()
        ' Skips the drop when no temp table name was obtained. The name is trimmed before being
        ' passed to DropTable.
        If Len(mTempTableName) > 0 Then
            DropTable(mTempTableName.Trim)
        End If
    End Sub

#End Region

End Class
