' Builds report data that lists, for each food distribution item and peer group, the latest
' recorded average price, the peer group's allowed percentage over it and the resulting maximum
' price. GetReportData gets a temporary table name, creates the table and fills it with one INSERT
' ... SELECT from the price history. It then attaches four report parameters and a DataSet copied
' from the table. Each step receives the table name as an argument, and the Finally block drops
' the table and closes the connection when no transaction is active.
Imports WIC.Common
Imports WIC.Reporting
Imports WIC.Utilities
Imports System.Text


''' <summary>
''' Display a list of non-infant fruits & vegatables or cash-value vouchers and their average
''' redemption price(prices) and their maximum prices by distribution item. Include any items that are not in the groups
''' (if any), that have prices for this month using prices from prior months.  (There will always be prices for 
''' items if they were eligilbe in the peer group for prior months, even if the groups or the peer group 
''' memberships themselves changed from prior months.) The report will only include Aveages prices if the items 
''' are still included in the max prices.
'''
''' This report will use the FoodDistributionItem table because
''' it is not dependent on business rules like the FoodInstrumentType table.
''' </summary>
Public Class FoodDistItemsAvgMaxPrices

    Inherits VendorReportingBase

#Region " Class Declarations  "
    Const ReportName As String = "FoodDistItemsPrices.rpt"
    Const ReportHeadingParameter As String = "RPTHEADING"
    Const ReportSubNameParameter As String = "RPTSUBNAME"
    Const ReportSubHeadingParameter As String = "RPTSUBHEADING"
    Const EndOfListingParameter As String = "ENDOFLISTING"
    ''' <summary>
    ''' Column names shared by CreateTempTable, SetReportParms and GetDataset. GetDataset copies
    ''' values by these names, so they must stay the same in all three places.
    ''' </summary>
    Const TempTableDistributionCode As String = "DistributionCode"
    Const TempTableItemDescription As String = "ItemDescription"
    Const TempTablePeerGroupField As String = "PeerGroup"
    Const TempTableAveragePrice As String = "AveragePrice"
    Const TempTableMaximumPercen As String = "MaximumPercent"
    Const TempTableMaximumPrice As String = "MaximumPrice"

#End Region

#Region "GetReportData"

    ''' <summary>
    ''' Returns an empty ReportData, with no parameters or data, when no temp table name is
    ''' obtained.
    ''' </summary>
    Public Function GetReportData() As WIC.Reporting.ReportData
        Dim myReportData As New WIC.Reporting.ReportData
        Dim myDataSet As New DataSet
        Dim myTempTableName As String = String.Empty

        Try

            'CreateReportParameters used to set additonal parameters.
            Dim mngr As New WIC.Utilities.SystemManager
            myTempTableName = mngr.GetTempTableName
            mngr = Nothing


            If Len(myTempTableName) > 0 Then
                CreateTempTable(myTempTableName)
                InsertRecords(myTempTableName)
                myReportData.SetReportParameters(SetReportParms())
                myReportData.SetReportData(GetDataset(myTempTableName))

                ' If there could be more than 1 report associated with
                ' a subrptcontroller, then you can choose a different name
                'Else choose the same. This depends on your sub report layouts.
                myReportData.ReportName = ReportName
            End If

            Return myReportData

        Catch ex As Exception
            Throw ex

        Finally
            ' The drop is attempted whenever a name was obtained. Its errors are swallowed, so an
            ' exception raised earlier in the Try block still reaches the caller instead of being
            ' replaced.
            If Len(myTempTableName) > 0 Then
                Try
                    DBHelper.ExecuteNonQuery("DROP TABLE " & DBQualifier & myTempTableName)
                Catch
                    ' The table may not have been created.
                End Try
            End If

            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
        End Try

    End Function

#End Region

#Region "CreateTempTable"
    ''' <summary>
    ''' The column order must match the SELECT list in InsertRecords, whose INSERT names no columns.
    ''' Numeric(5,2) holds values up to 999.99 and Numeric(6,2) up to 9999.99; MaximumPrice has the
    ''' extra digit because it is the average raised by a percentage.
    ''' </summary>
    Private Sub CreateTempTable(ByVal tempTableName As String)
        Dim sb As New StringBuilder
        Try
            sb.Append("CREATE TABLE " & DBQualifier & Trim(tempTableName) & " ( ")
            sb.Append(TempTableDistributionCode & " Numeric(5) ")
            sb.Append("," & TempTableItemDescription & " VarChar(60) ")
            sb.Append("," & TempTablePeerGroupField & " VarChar(2) ")
            sb.Append("," & TempTableAveragePrice & " Numeric(5,2) ")
            sb.Append("," & TempTableMaximumPercen & " Numeric(5,2) ")
            sb.Append("," & TempTableMaximumPrice & " Numeric(6,2))")

            DBHelper.ExecuteNonQuery(sb.ToString)
        Catch ex As Exception
            Throw ex
        Finally
            sb = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
        End Try
    End Sub
#End Region

#Region "InsertRecords"
    ''' <summary>
    ''' Inserts one row per distribution item and peer group, taken from the history row with the
    ''' latest changed timestamp. Subquery A finds that timestamp, and the join back on item, peer
    ''' group and timestamp picks out the row. If two history rows share that timestamp, both are
    ''' inserted.
    ''' </summary>
    Private Function InsertRecords(ByVal tempTableName As String) As Integer
        Dim rowsAffected As Integer
        Dim sb As New StringBuilder

        Try
            'Insert record in the temp table using peer group food instrment price table
            'Exclude formula

            sb.Append("INSERT INTO " & DBQualifier & tempTableName & vbCrLf)
            sb.Append(" SELECT " & vbCrLf)
            sb.Append("PGFIH." & FoodDistributionItemTblDistributionID & "," & vbCrLf)
            sb.Append("FDI." & FoodDistributionItemTblDescription & "," & vbCrLf)
            sb.Append(" PGFIH." & FoodInstrumentTblPeerGroup & "," & vbCrLf)
            ' A missing average price becomes 0, and so does the maximum price derived from it.
            sb.Append("ISNULL(PGFIH." & PeerGroupFoodItemHistoryTblAveragePrice & ",0)," & vbCrLf)
            sb.Append("PG." & PeerGroupTblPercentOver & " AS MaximumPercent," & vbCrLf)
            ' The maximum price is the average raised by the peer group's percent over and rounded
            ' to cents. For example, an average of 3.33 with 15 percent gives 3.33 * 115 / 100 =
            ' 3.8295, which is stored as 3.83.
            sb.Append("ISNULL(ROUND((PGFIH." & PeerGroupFoodItemHistoryTblAveragePrice & "  * (100 + PG." & PeerGroupTblPercentOver & ")) / 100, 2),0) AS MAXIMUMPRICE " & vbCrLf)
            sb.Append(" FROM " & vbCrLf)
            sb.Append(DBQualifier & "PEERGROUPFOODITEMHISTORY PGFIH," & vbCrLf)
            sb.Append(" (SELECT " & vbCrLf)
            sb.Append(PeerGroupFoodItemHistoryTblDistributionItemID & "," & vbCrLf)
            sb.Append(PeerGroupFoodItemHistoryTblPeerGroup & "," & vbCrLf)
            sb.Append("MAX(" & PeerGroupFoodItemHistoryTblChangedTimeStamp & ") AS " & PeerGroupFoodItemHistoryTblChangedTimeStamp & " " & vbCrLf)
            sb.Append(" FROM " & vbCrLf)
            sb.Append(DBQualifier & "PEERGROUPFOODITEMHISTORY" & vbCrLf)
            sb.Append(" GROUP BY " & vbCrLf)
            sb.Append(FoodDistributionItemTblDistributionID & "," & vbCrLf)
            sb.Append(PeerGroupFoodItemHistoryTblPeerGroup & ") A," & vbCrLf)
            ' The comma-separated tables are joined through the WHERE conditions, so history rows
            ' with no matching FoodDistributionItem or PEERGROUP row drop out.
            sb.Append(DBQualifier & "FoodDistributionItem FDI," & vbCrLf)
            sb.Append(DBQualifier & "PEERGROUP PG " & vbCrLf)
            sb.Append(" WHERE " & vbCrLf)
            sb.Append("PGFIH." & FoodDistributionItemTblDistributionID & "=FDI." & FoodDistributionItemTblDistributionID & vbCrLf)
            sb.Append(" AND " & "PGFIH." & FoodDistributionItemTblDistributionID & "=A." & FoodDistributionItemTblDistributionID & vbCrLf)
            sb.Append(" AND " & "PGFIH." & FoodInstrumentTblPeerGroup & "=A." & FoodInstrumentTblPeerGroup & vbCrLf)
            sb.Append(" AND " & "PGFIH." & PeerGroupFoodItemHistoryTblChangedTimeStamp & "=A." & PeerGroupFoodItemHistoryTblChangedTimeStamp & vbCrLf)
            sb.Append(" AND " & "PGFIH." & FoodInstrumentTblPeerGroup & "=PG." & FoodInstrumentTblPeerGroup & vbCrLf)

            rowsAffected = DBHelper.ExecuteNonQuery(sb.ToString)
        Catch ex As Exception
            Throw ex
        Finally
            sb = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()

        End Try
    End Function
#End Region

#Region "SetReportParms"
    ''' <summary>
    ''' Returns four parameters: the heading, a fixed sub-name, a sub-heading listing every peer
    ''' group, and the user name.
    ''' </summary>
    Private Function SetReportParms() As WIC.Reporting.IReportParameter()
        Dim paramSet As New WIC.Reporting.ReportParameter
        Dim paramStorage() As WIC.Reporting.ReportParameter
        Dim sqlString As String = String.Empty
        Dim peerGroupList As String = String.Empty
        Dim ds As DataSet

        Try

            'Build peer group list for report heading.
            sqlString = "SELECT PEERGROUP As PeerGroup FROM " & DBQualifier & "PEERGROUP"
            ' No ORDER BY is given, so peer groups appear in whatever order the database returns
            ' them, producing for example "(Peer Groups 1, 2, 3)".
            ds = DBHelper.ExecuteDataSet(sqlString)
            For Each dr As DataRowView In ds.Tables(0).DefaultView
                If peerGroupList.Trim = String.Empty Then
                    peerGroupList = dr(TempTablePeerGroupField)
                Else
                    peerGroupList = peerGroupList & ", " & dr(TempTablePeerGroupField)
                End If
            Next

            paramStorage = Array.CreateInstance(paramSet.GetType, 4)

            paramStorage(0) = New WIC.Reporting.ReportParameter
            paramStorage(0).Name = ReportHeadingParameter
            paramStorage(0).Value = Me.mReportHeading

            paramStorage(1) = New WIC.Reporting.ReportParameter
            paramStorage(1).Name = ReportSubNameParameter
            paramStorage(1).Value = "Food Distribution Items - Average and Maximum Prices"

            paramStorage(2) = New WIC.Reporting.ReportParameter
            paramStorage(2).Name = ReportSubHeadingParameter
            paramStorage(2).Value = "(Peer Groups " & peerGroupList & ")"
            paramStorage(3) = New WIC.Reporting.ReportParameter
            paramStorage(3).Name = "USERNAME"
            ' A missing staff member becomes an empty string.
            paramStorage(3).Value = CStr(IIf(Me.mStaffMember Is Nothing, String.Empty, Me.mStaffMember))
            'Finally return the report param
            Return paramStorage
        Catch ex As Exception
            Throw ex
        Finally
            ds = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()

        End Try
    End Function
#End Region

#Region "GetDataset"
    ''' <summary>
    ''' Copies the temp table into a new DataSet holding one table named FoodDistItemsPrices_ttx
    ''' with the report's column types. Rows keep the order returned by the SELECT, which has no
    ''' ORDER BY.
    ''' </summary>
    Private Function GetDataset(ByVal tempTableName As String) As DataSet
        Dim dsWorking As DataSet
        Dim dsReport As New DataSet
        Dim dtCredAgencies As New DataTable
        Dim dc As DataColumn
        Dim dr, drSource As DataRow
        Dim itemLoop As Integer
        Dim sqlString As String = String.Empty

        Try
            sqlString = "SELECT * FROM " & DBQualifier & tempTableName
            dsWorking = DBHelper.ExecuteDataSet(sqlString)

            dtCredAgencies.TableName = "FoodDistItemsPrices_ttx"

            ' Create the table that will be sent to the repot
            dc = New DataColumn
            dc.ColumnName = TempTableDistributionCode
            dc.DataType = GetType(Long)
            dtCredAgencies.Columns.Add(dc)
            dc = New DataColumn
            dc.ColumnName = TempTableItemDescription
            dc.DataType = GetType(String)
            dc.MaxLength = 60
            dtCredAgencies.Columns.Add(dc)
            dc = New DataColumn
            dc.ColumnName = TempTablePeerGroupField
            dc.DataType = GetType(String)
            dc.MaxLength = 2
            dtCredAgencies.Columns.Add(dc)
            dtCredAgencies.Columns.Add(TempTableAveragePrice, GetType(Double))
            ' MaximumPercent is a Long here even though the temp table stores it with two
            ' decimals, so only whole percentages pass through unchanged.
            dc = New DataColumn
            dc.ColumnName = TempTableMaximumPercen
            dc.DataType = GetType(Long)
            dtCredAgencies.Columns.Add(dc)
            dtCredAgencies.Columns.Add(TempTableMaximumPrice, GetType(Double))

            ' Move from the working dataset to the dataset for the report
            For Each drSource In dsWorking.Tables(0).Rows
                dr = dtCredAgencies.NewRow

                ' Values are copied by column name. The loop runs over the source's six columns,
                ' which this table matches in both count and names.
                For itemLoop = 0 To dsWorking.Tables(0).Columns.Count - 1
                    dr(dtCredAgencies.Columns(itemLoop).ColumnName) = drSource(dtCredAgencies.Columns(itemLoop).ColumnName)
                Next

                dtCredAgencies.Rows.Add(dr)
            Next

            dsReport.Tables.Add(dtCredAgencies)

            Return dsReport
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()

        End Try
    End Function
#End Region

End Class
