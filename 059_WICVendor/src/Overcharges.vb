' Builds the overcharges report. GetReportData gets a temp table name, creates the table, and
' fills it with food instruments paid more than 10% above their peer group's average price,
' writing one row per distribution item of each instrument's type. It then builds the report
' parameters and copies the temp table into a typed DataTable named OVERCHARGES. StartDate and
' EndDate must hold parseable dates before the call: they bound PaidDate and supply the
' FiscalPeriod parameter. mTempTableName is the state that CreateTempTable, InsertRecords,
' GetDataset and DropTempTable share, and GetReportData's Finally tries to drop the table after
' both success and failure.
Imports WIC.Reporting
Imports WIC.Utilities
Imports System.Data.SqlClient


Public Class Overcharges
    Inherits VendorReportingBase

#Region "Declarations"

    ''' <summary>
    ''' ReportHeadingParameter and FedFiscalYearParameter are the parameter names that
    ''' CreateReportParameters passes to the report.
    ''' </summary>
    Private Const ReportHeadingParameter As String = "RPTHEADING"
    Private Const FedFiscalYearParameter As String = "FiscalPeriod"
    ''' <summary>
    ''' RowType, VendorID, PeerGroup, ExcessAmount and MaxPrice become OVERCHARGES column names, so
    ''' they must match temp table columns because GetDataset copies values by name.
    ''' </summary>
    Private Const RowType As String = "RowType"
    Private Const VendorID As String = "VendorID"
    Private Const PeerGroup As String = "PeerGroup"
    Private Const SerialNo As String = "SerialNo"
    Private Const FirstUseDate As String = "FirstUseDate"
    Private Const PaidDate As String = "PaidDate"
    Private Const PaidAmt As String = "PaidAmt"
    Private Const AvgPrice As String = "AvgPrice"
    Private Const ExcessAmount As String = "ExcessAmount"
    Private Const MaxPrice As String = "MaxPrice"
    Private Const DistributionItemID As String = "DistributionItemID"
    Private Const Quantity As String = "Quantity"
    Private Const PRICE As String = "PRICE"

    ''' <summary>
    ''' FoodInstrument, FoodInstrumentSet and PeerGroupFoodInstTypePrice are source table names that
    ''' get the DBQualifier prefix in the InsertRecords query.
    ''' </summary>
    Private Const FoodInstrumentType As String = "FoodInstrumentType"
    Private Const FoodInstrument As String = "FoodInstrument"
    Private Const FoodInstrumentSet As String = "FoodInstrumentSet"
    Private Const PeerGroupFoodInstTypePrice As String = "PeerGroupFoodInstTypePrice"
    Private Const FoodInstrumentSetID As String = "FoodInstrumentSetID"
    Private Const FoodInstrumentTypeItem As String = "FoodInstrumentTypeItem"

    ''' <summary>
    ''' Set from SystemManager at the start of each run. Len of an empty or Nothing value is 0, and
    ''' both GetReportData and DropTempTable treat that as "no table was made".
    ''' </summary>
    Private mTempTableName As String

    ''' <summary>
    ''' Created once per instance, so each GetReportData call sets parameters and data on the same
    ''' object and returns it.
    ''' </summary>
    Private mReportData As New ReportData
    Private mFedFiscalYr As String
    ''' <summary>
    ''' The dates stay as strings until CDate or Convert.ToDateTime parses them, so text that is not
    ''' a date makes InsertRecords or CreateReportParameters throw.
    ''' </summary>
    Private mStartDate As String = String.Empty
    Private mEndDate As String = String.Empty


#End Region

#Region " Properties "
    ''' <summary>
    ''' Start of the inclusive PaidDate range, and also the source of the year and month in
    ''' FiscalPeriod.
    ''' </summary>
    Public Property StartDate() As String
        Get
            Return mStartDate
        End Get
        Set(ByVal Value As String)
            mStartDate = Value
        End Set
    End Property

    ''' <summary>
    ''' Inclusive end of the PaidDate range, because the query uses BETWEEN.
    ''' </summary>
    Public Property EndDate() As String
        Get
            Return mEndDate
        End Get
        Set(ByVal Value As String)
            mEndDate = Value
        End Set
    End Property

#End Region

#Region " Methods "
    ''' <summary>
    ''' The steps must run in this order: the table has to exist before InsertRecords, and both
    ''' parameters and data are read before the Finally drops it. If no temp name comes back,
    ''' nothing is set and mReportData is returned as it was.
    ''' </summary>
    Public Function GetReportData() As ReportData
        Dim objSystemManager As New SystemManager
        Try

            'Need to get the Temp table name and populate it
            mTempTableName = objSystemManager.GetTempTableName()

            If Len(mTempTableName) > 0 Then

                'Need to create the Temp table
                CreateTempTable()

                'Need to get the data and insert into the temp table
                InsertRecords()

                'Need to create report parameters
                mReportData.SetReportParameters(CreateReportParameters())

                'Need to get the data and format it
                mReportData.SetReportData(GetDataset())

            End If

            Return mReportData

        Catch ex As Exception

            ' Exceptions from any step reach the caller only after DropTempTable has run in the
            ' Finally.
            Throw ex

        Finally

            DropTempTable()

        End Try

    End Function

    ''' <summary>
    ''' The column sizes limit what InsertRecords can store. For example, Quantity NUMERIC(3) holds
    ''' at most 999, the NUMERIC(6,2) money columns at most 9999.99, and PaidAmt NUMERIC(7,2) at
    ''' most 99999.99.
    ''' </summary>
    Private Sub CreateTempTable()

        Try

            Dim strSQL As String

            strSQL = "CREATE TABLE " & DBQualifier & mTempTableName & " ( "

            strSQL &= "RowType  VARCHAR (1), "
            strSQL &= "VendorID  VARCHAR(6), "
            strSQL &= "PeerGroup  VARCHAR(2), "
            strSQL &= "SerialNo  VARCHAR(8), "
            ' Dates are kept as text of up to 10 characters; GetDataset places them in DateTime
            ' columns.
            strSQL &= "FirstUseDate VARCHAR(10), "
            strSQL &= "PaidDate  VARCHAR(10), "
            strSQL &= "PaidAmt NUMERIC(7,2), "
            strSQL &= "AvgPrice NUMERIC(6,2), "
            strSQL &= "ExcessAmount  NUMERIC(6,2), "
            strSQL &= "MaxPrice  NUMERIC(6,2), "
            strSQL &= "DistributionItemID  VARCHAR(10), "
            strSQL &= "Quantity NUMERIC(3) "


            strSQL &= ") "

            CreateTable(strSQL)

        Catch ex As Exception


            Throw ex

        End Try

    End Sub


    ''' <summary>
    ''' Reads the qualifying instruments, then for each one looks up the distribution items of its
    ''' instrument type and inserts one temp row per item. The first item row of each instrument
    ''' gets RowType 1 and later ones get 2, which marks the start of every group. An instrument
    ''' whose type has no items produces no rows.
    ''' </summary>
    Private Sub InsertRecords()

        Dim blnFirst As Boolean
        Dim ds As New DataSet
        Dim dsFIDesc As New DataSet
        Try

            Dim strSQL As String
            Dim intRow As Integer
            Dim intRowCnt As Integer

            Dim sngPaidAmt As Single
            Dim sngAvgPrice As Single
            Dim sngExcessAmount As Single
            Dim sngMaxPrice As Single

            Dim strRowType As String
            Dim strFIType As String
            Dim strItemSQL As String
            Dim strInsertSQL As String
            Dim lngRecordCnt As Long

            lngRecordCnt = 0

            'Need to build the sql string to retrieve data for the report
            strSQL = "SELECT FI.VendorID, " & vbCrLf
            strSQL &= " FI.PeerGroup, " & vbCrLf
            strSQL &= " FI.SerialNo, " & vbCrLf
            strSQL &= " FIS.FirstUseDate, " & vbCrLf
            strSQL &= " FI.PaidDate, " & vbCrLf
            strSQL &= " FI.PaidAmt,  " & vbCrLf
            strSQL &= " PGFITP.AvgPrice,  " & vbCrLf
            strSQL &= " PGFITP.PRICE,  " & vbCrLf
            strSQL &= " FI.FoodInstrumentType" & vbCrLf
            strSQL &= " FROM " & vbCrLf
            strSQL &= DBQualifier & FoodInstrument & " FI, " & vbCrLf
            strSQL &= DBQualifier & FoodInstrumentSet & " FIS, " & vbCrLf
            strSQL &= DBQualifier & PeerGroupFoodInstTypePrice & " PGFITP  " & vbCrLf
            strSQL &= " WHERE " & vbCrLf

            ' BETWEEN includes both ends. Each date is sent as ToShortDateString text, so it
            ' follows the current culture's short date pattern.
            strSQL &= " FI.PaidDate BETWEEN '" & CDate(StartDate).ToShortDateString & "' AND '" & CDate(EndDate).ToShortDateString & "'" & vbCrLf
            strSQL &= " AND FI.FoodInstrumentSetID = FIS.FoodInstrumentSetID" & vbCrLf
            strSQL &= " AND FI.FoodInstrumentType = PGFITP.FoodInstrumentType" & vbCrLf
            strSQL &= " AND FI.PeerGroup = PGFITP.PeerGroup" & vbCrLf
            ' Keeps only instruments paid more than 10% over a positive average. For example, an
            ' average of 20.00 gives 20 + 20*10/100 = 22.00, so only PaidAmt above 22.00 is kept;
            ' a zero average is excluded.
            strSQL &= " and (paidamt>(avgprice+(avgprice*10/100))) and avgprice>0 "
            ' Rows come back grouped by vendor and then serial number, and the temp rows are
            ' inserted in this same order.
            strSQL &= " ORDER BY FI.VendorID, FI.SerialNo" & vbCrLf

            ds = DBHelper.ExecuteDataSet(strSQL)

            For intRow = 0 To ds.Tables(0).Rows.Count - 1

                ' The indexes follow the SELECT list: 5 is PaidAmt, 6 AvgPrice, 7 PRICE and 8
                ' FoodInstrumentType, so reordering the select breaks these reads.
                sngPaidAmt = CType(ds.Tables(0).DefaultView.Item(intRow)(5), Double)
                sngAvgPrice = CType(ds.Tables(0).DefaultView.Item(intRow)(6), Double)

                ' Excess is measured from the plain average: 25.00 paid against a 20.00 average
                ' gives 5.00.
                sngExcessAmount = sngPaidAmt - sngAvgPrice
                strFIType = IsItNull(ds.Tables(0).DefaultView.Item(intRow)(8))

                ' The amount above 110% of average: 25.00 - 20.00*1.1 = 3.00. It repeats the SQL
                ' filter in Single arithmetic and only decides whether rows are written; the
                ' MaxPrice column is filled from PRICE.
                sngMaxPrice = sngPaidAmt - (sngAvgPrice * 1.1)
                If sngMaxPrice > 0 Then
                    ' Reset for each instrument so that only its first item row gets RowType 1.
                    blnFirst = True

                    'Need to get the distribution item id & qty
                    strItemSQL = "SELECT FITI.DistributionItemID, " & vbCrLf
                    strItemSQL &= " FITI.Quantity" & vbCrLf
                    strItemSQL &= " FROM " & vbCrLf
                    strItemSQL &= "FoodInstrumentTypeItem FITI " & vbCrLf
                    ' Single quotes in the type are doubled so the value stays inside the string
                    ' literal.
                    strItemSQL &= " WHERE FITI.FoodInstrumentType =" & "'" & Replace(strFIType, "'", "''") & "' " & vbCrLf
                    strItemSQL &= "ORDER BY FITI.DistributionItemID"
                    dsFIDesc = DBHelper.ExecuteDataSet(strItemSQL)

                    For intRowCnt = 0 To dsFIDesc.Tables(0).Rows.Count - 1

                        If blnFirst Then
                            blnFirst = False
                            strRowType = "1"
                        Else
                            strRowType = "2"
                        End If

                        strInsertSQL = "INSERT INTO " & DBQualifier & mTempTableName & " (" & vbCrLf
                        strInsertSQL &= "RowType, " & vbCrLf
                        strInsertSQL &= "VendorID, " & vbCrLf
                        strInsertSQL &= "PeerGroup, " & vbCrLf
                        strInsertSQL &= "SerialNo, " & vbCrLf
                        strInsertSQL &= "FirstUseDate, " & vbCrLf
                        strInsertSQL &= "PaidDate, " & vbCrLf
                        strInsertSQL &= "PaidAmt, " & vbCrLf
                        strInsertSQL &= "AvgPrice, " & vbCrLf
                        strInsertSQL &= "ExcessAmount, " & vbCrLf
                        strInsertSQL &= "MaxPrice, " & vbCrLf
                        strInsertSQL &= "DistributionItemID, " & vbCrLf
                        strInsertSQL &= "Quantity) " & vbCrLf

                        strInsertSQL &= "VALUES (" & vbCrLf
                        strInsertSQL &= SQL_Format(IsItNull(strRowType), 1) & ", " & vbCrLf
                        strInsertSQL &= SQL_Format(IsItNull(ds.Tables(0).DefaultView.Item(intRow)(0)), 1) & ", " & vbCrLf
                        strInsertSQL &= SQL_Format(IsItNull(ds.Tables(0).DefaultView.Item(intRow)(1)), 1) & ", " & vbCrLf
                        strInsertSQL &= SQL_Format(IsItNull(ds.Tables(0).DefaultView.Item(intRow)(2)), 1) & ", " & vbCrLf
                        ' The two date columns are written as quoted text using the value's
                        ' default string conversion, without SQL_Format.
                        strInsertSQL &= "'" & ds.Tables(0).DefaultView.Item(intRow)(3) & "', " & vbCrLf
                        strInsertSQL &= "'" & ds.Tables(0).DefaultView.Item(intRow)(4) & "', " & vbCrLf
                        ' Money columns pass 3 to Convert_DB_Field_Number and the quantity passes
                        ' 2. Only the item ID and quantity come from the inner row; every other
                        ' value repeats the outer instrument row.
                        strInsertSQL &= Convert_DB_Field_Number(ds.Tables(0).DefaultView.Item(intRow)(5), 3) & ", " & vbCrLf
                        strInsertSQL &= Convert_DB_Field_Number(ds.Tables(0).DefaultView.Item(intRow)(6), 3) & ", " & vbCrLf
                        strInsertSQL &= Convert_DB_Field_Number(sngExcessAmount, 3) & ", " & vbCrLf
                        ' Column 7 is PRICE from the peer-group price table, stored as MaxPrice.
                        strInsertSQL &= Convert_DB_Field_Number(ds.Tables(0).DefaultView.Item(intRow)(7), 3) & ", " & vbCrLf
                        strInsertSQL &= SQL_Format(IsItNull(dsFIDesc.Tables(0).DefaultView.Item(intRowCnt)(0)), 1) & ", " & vbCrLf
                        strInsertSQL &= Convert_DB_Field_Number(dsFIDesc.Tables(0).DefaultView.Item(intRowCnt)(1), 2) & ") " & vbCrLf

                        DBHelper.ExecuteNonQuery(strInsertSQL)

                    Next

                End If

            Next

        Catch ex As Exception

            Throw ex

        Finally
            ' The connection is left open while DBHelper reports a transaction, so a transaction
            ' that is in progress keeps its connection.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Returns three parameters: the heading from mReportHeading, FiscalPeriod built from
    ''' StartDate, and USERNAME from mStaffMember.
    ''' </summary>
    Private Function CreateReportParameters() As ReportParameter()

        Dim tmpParam As New ReportParameter

        Try

            Dim reportParameters(2) As ReportParameter

            reportParameters(0) = New ReportParameter
            reportParameters(0).Name = ReportHeadingParameter
            reportParameters(0).Value = mReportHeading

            reportParameters(1) = New ReportParameter
            reportParameters(1).Name = FedFiscalYearParameter
            ' The four-digit year followed by the month padded to two digits, so month 3 becomes
            ' "03" after the year.
            reportParameters(1).Value = (Convert.ToDateTime(StartDate).Year.ToString()) & _
                                        (Convert.ToDateTime(StartDate).Month.ToString.PadLeft(2, "0"c))

            reportParameters(2) = New ReportParameter
            reportParameters(2).Name = "USERNAME"
            reportParameters(2).Value = mStaffMember

            Return reportParameters

        Catch ex As Exception

            Throw ex

        End Try

    End Function

    ''' <summary>
    ''' Reads every temp row and copies it into a new OVERCHARGES table. Date text is converted to
    ''' DateTime and the numerics to Double, and the result is returned inside a new DataSet.
    ''' </summary>
    Private Function GetDataset() As DataSet


        Try

            Dim vwSampleData As DataSet
            vwSampleData = DBHelper.ExecuteDataSet("SELECT * FROM " & DBQualifier & mTempTableName)

            'IMPORTANT:  The column names that are specified in the code that creates the datatable need to 
            'match the names that are in the RDLC report file for the Fields in the DataSource for the
            'Table that is used for the report.
            Dim reportData As New DataSet
            Dim dt As New DataTable
            Dim col As DataColumn
            dt.TableName = "OVERCHARGES"

            col = New DataColumn
            col.ColumnName = RowType
            col.DataType = GetType(System.String)
            col.MaxLength = 1
            dt.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = VendorID
            col.DataType = GetType(System.String)
            col.MaxLength = 6
            dt.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = PeerGroup
            col.DataType = GetType(System.String)
            col.MaxLength = 2
            dt.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = "SERIALNO"
            col.DataType = GetType(System.String)
            col.MaxLength = 10
            dt.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = "FIRSTUSEDATE"
            col.DataType = GetType(System.DateTime)
            dt.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = "PAIDDATE"
            col.DataType = GetType(System.DateTime)
            dt.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = "PAIDAMT"
            col.DataType = GetType(System.Double)
            dt.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = "AVGPRICE"
            col.DataType = GetType(System.Double)
            dt.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = ExcessAmount
            col.DataType = GetType(System.Double)
            dt.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = MaxPrice
            col.DataType = GetType(System.Double)
            dt.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = "DISTRIBUTIONITEMID"
            col.DataType = GetType(System.String)
            col.MaxLength = 10
            dt.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = "QUANTITY"
            col.DataType = GetType(System.Double)
            dt.Columns.Add(col)


            Dim row As DataRow
            Dim newRow As DataRow
            Dim intCnt As Integer

            ' The inner loop counts the source columns but takes names from dt by position, then
            ' looks each name up in the source row. Both tables need the same columns in the same
            ' order; name lookup ignores case, so SERIALNO finds SerialNo.
            For Each row In vwSampleData.Tables(0).Rows
                newRow = dt.NewRow
                For intCnt = 0 To vwSampleData.Tables(0).Columns.Count - 1
                    newRow(dt.Columns(intCnt).ColumnName) = row(dt.Columns(intCnt).ColumnName)
                Next
                dt.Rows.Add(newRow)
            Next
            reportData.Tables.Add(dt)
            Return reportData

        Catch ex As Exception

            Throw ex

        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Called from GetReportData's Finally. It skips the drop when no name was obtained and trims
    ''' the name before passing it to DropTable.
    ''' </summary>
    Private Sub DropTempTable()


        If Len(mTempTableName) > 0 Then
            DropTable(mTempTableName.Trim())
        End If


    End Sub

#End Region

End Class
