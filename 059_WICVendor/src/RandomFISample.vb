' Produces the Random Food Instrument Sample report for one paid month. GetReportData gets a temp
' table name from SystemManager and creates the table. It then copies every food instrument whose
' PaidDate falls in the given year and month into that table one row at a time. Finally it builds
' the report parameters and reads the table back into a typed table named RandomFISample_ttx. The
' temp table lives only for one call: the Finally block drops it whether the steps succeed or
' throw, so GetDataset has to run before GetReportData returns.
Option Strict On
Imports WIC.Common
Imports WIC.Utilities
Imports WIC.FoodInstruments
Imports CybeTia.DataAccess
Imports System.Data
Imports System.Data.SqlClient
Imports WIC.Common.Utilities
Imports WIC.LocalCache
Imports WIC.Reporting



Public Class RandomFISample
    Inherits VendorReportingBase

#Region "Class Level Constants"

    Private Const msREPORT_NAME As String = "Random Food Instrument Sample"

    Private Const msQRY_RANDOMFISAMPLE As String = "qryRandomFISample"
    Private Const msQRY_RANDOMFISAMPLE1 As String = "qryRandomFISample1"


    ''' <summary>
    ''' Column names in FoodInstrument read by InsertRecords; the temp table uses the same names, so
    ''' rows can be copied by name.
    ''' </summary>
    Public Const gsTABLE_FOODINSTRUMENT_PAIDDATE As String = "PaidDate"
    Public Const gsTABLE_FOODINSTRUMENT_SERIALNO As String = "SerialNo"
    Public Const gsTABLE_FOODINSTRUMENT_VENDORID As String = "VendorID"
    Public Const gsTABLE_FOODINSTRUMENT_PAIDAMT As String = "PaidAmt"

    Private Const msTEMP_TABLE_SERIALNO As String = "SerialNo"
    Private Const msTEMP_TABLE_PAIDDATE As String = "PaidDate"
    Private Const msTEMP_TABLE_VENDORID As String = "VendorID"
    Private Const msTEMP_TABLE_PAIDAMT As String = "PaidAmt"

    ''' <summary>
    ''' Names under which the heading and year-month values are passed to the report.
    ''' </summary>
    Private Const msRpt_Heading As String = "RPTHEADING"
    Private Const msFISCALPERIOD As String = "FISCALPERIOD"
#End Region

#Region "Private Members"
    Private mReportData As New ReportData
    ''' <summary>
    ''' Set by GetReportData and shared by CreateTempTable, GetDataset and the final DropTable.
    ''' </summary>
    Private mTempTable As String
#End Region

#Region "Public Methods"

    ''' <summary>
    ''' Returns Nothing when SystemManager gives an empty temp table name, and a filled ReportData
    ''' otherwise. The year and month are joined as text, so sYear "2015" with sMonth "07" gives
    ''' 201507, while sMonth "7" gives 20157, which no PaidDate matches.
    ''' </summary>
    Public Function GetReportData(ByVal sMonth As String, ByVal sYear As String, ByVal sReport_Name As String) As ReportData

        Dim iFICount As Integer
        Dim oDS As New DataSet
        Dim sRandomFISample As String
        Dim oSysMgr As New SystemManager()
        Dim iYearMonth As Integer
        iYearMonth = 0

        Try

            mTempTable = oSysMgr.GetTempTableName
            ' CInt throws on non-numeric input before any table is created; the Finally block
            ' still runs DropTable.
            iYearMonth = CInt(sYear & sMonth)

            If Len(mTempTable) > 0 Then
                CreateTempTable()
                InsertRecords(mTempTable, (sYear & sMonth))
                CreateReportParameters(sMonth, sYear)

                'Get the report parameters
                mReportData.SetReportParameters(CreateReportParameters(sMonth, sYear))

                'Get the dataset
                mReportData.SetReportData(GetDataset())
                Return mReportData
            Else
                Return Nothing
            End If

        Catch eGeneric As Exception
            Throw eGeneric


        Finally
            'Call method to drop the temp  table
            DropTable(mTempTable)

        End Try

    End Function

#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Columns follow the order InsertRecords lists them. PaidAmt is NUMERIC with no precision or
    ''' scale, which SQL Server treats as scale 0, so paid amounts are stored as whole numbers.
    ''' </summary>
    Private Sub CreateTempTable()

        Try
            Dim sSQLStmt As String = "CREATE TABLE " & DBQualifier & mTempTable & " ( "

            sSQLStmt += msTEMP_TABLE_SERIALNO & Space(1) & "VARCHAR (8), "
            sSQLStmt += msTEMP_TABLE_PAIDDATE & Space(1) & "DATETIME, "
            sSQLStmt += msTEMP_TABLE_VENDORID & Space(1) & "VARCHAR (6), "
            sSQLStmt += msTEMP_TABLE_PAIDAMT & Space(1) & "NUMERIC)"

            CreateTable(sSQLStmt)

        Catch exp As Exception
            Throw exp
        End Try
    End Sub

    Private Function InsertRecords(ByVal sTempTable As String, ByVal sYearMonth As String) As Integer

        Dim oDs As New DataSet
        Dim lRecCount As Long
        Dim lModulo As Long
        Dim iFICount As Integer
        Dim oDsFoodInstrumentDetail As New DataSet
        Dim odt As DataTable
        odt = New DataTable

        Try

            ' Passing through CInt and the invariant culture means only digits reach the SQL text;
            ' non-numeric input throws here.
            Dim sYearMonthValue As String = CInt(sYearMonth).ToString(System.Globalization.CultureInfo.InvariantCulture)

            ' Counts the month's instruments and divides by 500; both operands are integers, so
            ' fewer than 500 rows give 0.
            Dim sSQLStmt As String = "SELECT ROUND((COUNT(*)/500),0) as FICOUNT "
            sSQLStmt += "FROM "
            sSQLStmt += DBQualifier & "FoodInstrument FI "
            ' Style 120 begins with the four-digit year and style 101 with the two-digit month.
            ' Truncated to 4 and 2 characters, they join into yyyyMM, which SQL Server converts to
            ' a number to compare with the unquoted sYearMonthValue.
            sSQLStmt += "WHERE CONVERT(varchar(4), FI.PaidDate, 120) + convert(varchar(2), FI.PaidDate,101)  = " & sYearMonthValue

            oDs = DBHelper.ExecuteDataSet(sSQLStmt)

            If lModulo = 0 Then
                lModulo = 1
            End If

            ' Fetches the month's instruments ordered by paid date, then serial number; that order
            ' is the order in which rows are inserted.
            sSQLStmt = "SELECT "
            sSQLStmt += "FI.PaidDate, "
            sSQLStmt += "FI.SerialNo, "
            sSQLStmt += "FI.VendorID, "
            sSQLStmt += "FI.PaidAmt"

            sSQLStmt += " FROM "
            sSQLStmt += DBQualifier & "FoodInstrument FI "

            sSQLStmt += " WHERE "
            sSQLStmt += "CONVERT(varchar(4), FI.PaidDate, 120) + convert(varchar(2), FI.PaidDate,101)  = " & sYearMonthValue

            sSQLStmt += " ORDER BY "
            sSQLStmt += "FI.PaidDate, "
            sSQLStmt += "FI.SerialNo"


            'Fetch the records into the dataset

            oDsFoodInstrumentDetail = DBHelper.ExecuteDataSet(sSQLStmt)
            'Loop for od dataset and get the records
            Dim drv As DataRowView
            Dim sInsertStmt As String
            ' One INSERT runs per row. Each value goes through IsItNull and SQLFormat before it is
            ' spliced into the statement, and lRecCount counts the rows processed.
            For Each drv In oDsFoodInstrumentDetail.Tables(0).DefaultView
                lRecCount += 1
                sInsertStmt = "INSERT INTO " & DBQualifier & sTempTable & " ("
                sInsertStmt += msTEMP_TABLE_SERIALNO & ", "
                sInsertStmt += msTEMP_TABLE_PAIDDATE & ", "
                sInsertStmt += msTEMP_TABLE_VENDORID & ", "
                sInsertStmt += msTEMP_TABLE_PAIDAMT & ") "
                sInsertStmt += "VALUES ("
                sInsertStmt += WIC.Common.Utilities.SQLFormat(WIC.Common.Utilities.IsItNull(drv.Item(msTEMP_TABLE_SERIALNO))) & ", "
                sInsertStmt += WIC.Common.Utilities.SQLFormat(WIC.Common.Utilities.IsItNull(drv.Item(msTEMP_TABLE_PAIDDATE))) & ", "
                sInsertStmt += WIC.Common.Utilities.SQLFormat(WIC.Common.Utilities.IsItNull(drv.Item(msTEMP_TABLE_VENDORID))) & ", "
                sInsertStmt += WIC.Common.Utilities.SQLFormat(WIC.Common.Utilities.IsItNull(drv.Item(msTEMP_TABLE_PAIDAMT))) & ")"
                DBHelper.ExecuteNonQuery(sInsertStmt)
            Next
            oDsFoodInstrumentDetail = Nothing
        Catch e As Exception
            Throw e
        Finally
            ' The connection is closed only when no transaction is open, so a caller's transaction
            ' keeps its connection.
            If Not (DBHelper.inTransaction) AndAlso (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try
    End Function

    ''' <summary>
    ''' Builds three parameters: a fixed heading text, the fiscal period as the integer yyyyMM from
    ''' sYear and sMonth, and the user name from mstaffMember.
    ''' </summary>
    Private Function CreateReportParameters(ByVal sMonth As String, ByVal sYear As String) As ReportParameter()

        Dim oParameter As New ReportParameter
        Dim oReportData As New ReportData

        Try

            Dim oParams(2) As ReportParameter

            Dim iYearMonth As Integer
            iYearMonth = CInt(sYear & sMonth)

            oParams(0) = New ReportParameter
            oParams(0).Name = msRpt_Heading
            oParams(0).Value = "State Department Of Health"

            oParams(1) = New ReportParameter
            oParams(1).Name = msFISCALPERIOD
            oParams(1).Value = (iYearMonth)

            oParams(2) = New ReportParameter
            oParams(2).Name = "USERNAME"
            oParams(2).Value = mstaffMember

            Return oParams
        Catch eGeneric As Exception
            Throw eGeneric
        End Try

    End Function

    ''' <summary>
    ''' Reads the whole temp table, sets the report name, and copies each row into a new typed
    ''' table. Names come from oDt while the loop bound is the source column count, so the temp
    ''' table must keep exactly these four columns.
    ''' </summary>
    Private Function GetDataset() As DataSet

        Dim oDS As New DataSet
        Dim oTempDs As DataSet
        Dim oCol As DataColumn
        Dim oDt As New DataTable
        Dim oDr As DataRowView
        Dim iField As Integer
        Dim sRandomFISample As String
        Dim oNewRow As DataRow
        Dim oCurrentRow As DataRow

        Try


            'Get the records
            oTempDs = DBHelper.ExecuteDataSet("SELECT * FROM " & DBQualifier & mTempTable)
            oTempDs.Tables(0).TableName = "RandomFISample_ttx"

            mReportData.ReportName = msREPORT_NAME

            oDt.TableName = "RandomFISample_ttx"

            oCol = New DataColumn
            oCol.ColumnName = msTEMP_TABLE_SERIALNO
            oCol.DataType = GetType(String)
            oCol.MaxLength = 8
            oDt.Columns.Add(oCol)

            oCol = New DataColumn
            oCol.ColumnName = msTEMP_TABLE_PAIDDATE
            oCol.DataType = GetType(Date)
            oDt.Columns.Add(oCol)

            oCol = New DataColumn
            oCol.ColumnName = msTEMP_TABLE_VENDORID
            oCol.DataType = GetType(String)
            oCol.MaxLength = 6
            oDt.Columns.Add(oCol)

            oCol = New DataColumn
            oCol.ColumnName = msTEMP_TABLE_PAIDAMT
            oCol.DataType = GetType(Decimal)

            oDt.Columns.Add(oCol)

            For Each oCurrentRow In oTempDs.Tables(0).Rows
                oNewRow = oDt.NewRow
                For iField = 0 To oTempDs.Tables(0).Columns.Count - 1
                    ' Assigning into typed columns converts PaidDate to Date and PaidAmt to
                    ' Decimal; a SerialNo over 8 or VendorID over 6 characters would be rejected.
                    oNewRow.Item(oDt.Columns(iField).ColumnName) = oCurrentRow.Item(oDt.Columns(iField).ColumnName)
                Next

                oDt.Rows.Add(oNewRow)
            Next


            oDS.Tables.Add(oDt)

            Return oDS

        Catch e As Exception

            Throw e
        Finally
            ' The connection stays open while a transaction is active and is closed otherwise.
            If Not (DBHelper.inTransaction) AndAlso (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try
    End Function

#End Region
End Class
