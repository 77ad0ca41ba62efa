' Produces the small-volume vendor report by filling a database temp table with per-vendor
' redemption totals for a paid-date window. Only vendors whose distinct participant count falls
' below a threshold from the state business rules are kept, and their rows are copied into a
' DataSet bundled with report parameters. GetReportData drives the sequence: resolve dates, get a
' temp table name, create the table, load the business rules, insert, build parameters, read the
' DataSet, then drop the table. The rules must be loaded before InsertRecords, because the
' threshold is written into its SQL. Each database step closes the shared DBHelper connection in
' its Finally unless a transaction is open.
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Utilities
Imports WIC.Reporting
Imports System.Data.SqlClient
Imports WIC.Common
Imports System.Text

Public Class SmallVolumeVendors : Inherits VendorReportingBase

    ''' <summary>
    ''' Report file name assigned to ReportData.ReportName once the data has been gathered.
    ''' </summary>
    Private Const SmallVolumeVendorReportName As String = "SmallVolumeVndrs.rpt"

    ''' <summary>
    ''' Column names used in three places: CreateTempTable's CREATE TABLE, the aliases in
    ''' InsertRecords' SELECT, and the DataTable columns in GetDataset. GetDataset copies values by
    ''' name, so a rename must be made in all three.
    ''' </summary>
    Private Const TempTabPeerGroup As String = "PEER_GROUP"
    Private Const TempTabVendorCode As String = "VENDOR_CODE"
    Private Const TempTabTradeName As String = "VENDOR_TRADENAME"
    Private Const TempTabPhysicalAddress1 As String = "VENDOR_PHYSICALADDRESS1"
    Private Const TempTabPhysicalAddress2 As String = "VENDOR_PHYSICALADDRESS2"
    Private Const TempTabPhysicalCity As String = "VENDOR_PHYSICALCITY"
    Private Const TempTabPhysicalZip As String = "VENDOR_PHYSICALZIP"
    Private Const TempTabCountP As String = "COUNT_P"
    Private Const TempTabCountFI As String = "COUNT_FI"
    Private Const TempTabRedeemedAmount As String = "REDEEMED_AMOUNT"

    ''' <summary>
    ''' Names under which GetReportParameters hands values to the report; a fifth parameter is added
    ''' there under the literal name USERNAME.
    ''' </summary>
    Private Const RptParamHeading As String = "RPTHEADING"
    Private Const RptParamFiscalPeriod As String = "FiscalPeriod"
    Private Const RptParamRedeemCondition As String = "RedeemCondition"
    Private Const RptParamSmallVolThresh As String = "SmallVolThresh"

    Private mbUpdateHighRisk As Boolean = False
    ''' <summary>
    ''' Dates are kept as text. InsertRecords embeds them in SQL literals and GetReportParameters
    ''' parses StartDate with CDate, so StartDate must hold a parseable date. Both are overwritten
    ''' when the report is invoked from the data management view.
    ''' </summary>
    Private msStartDate As String = String.Empty
    Private msEndDate As String = String.Empty

    ''' <summary>
    ''' Cached business-rule values, fetched only while blank, so repeated GetReportData calls on
    ''' one instance reuse the first values read. The threshold is concatenated into SQL as-is, so
    ''' it must be numeric text.
    ''' </summary>
    Private msTotalRedeem As String = String.Empty
    Private msSmallVol_Thresh As String = String.Empty

    Public Property StartDate() As String
        Get
            Return msStartDate
        End Get
        Set(ByVal value As String)
            msStartDate = value
        End Set
    End Property

    Public Property EndDate() As String
        Get
            Return msEndDate
        End Get
        Set(ByVal value As String)
            msEndDate = value
        End Set
    End Property

    Public Property UpdateHighRisk() As Boolean
        Get
            Return mbUpdateHighRisk
        End Get
        Set(ByVal value As Boolean)
            mbUpdateHighRisk = value
        End Set
    End Property

    ''' <summary>
    ''' Runs the full report pipeline and returns a ReportData holding parameters, rows and report
    ''' name. If no temp table name is obtained, it returns an empty ReportData.
    ''' </summary>
    Public Function GetReportData() As ReportData

        Dim oReportData As ReportData = New ReportData()
        Dim oSystemMgr As New WIC.Utilities.SystemManager
        Dim oProcessControl As New WIC.Utilities.ProcessControl

        Dim sTmpTableName As String = String.Empty

        Try

            oProcessControl = oSystemMgr.GetProcessControlInformation()

            ' From the data management view, caller-supplied dates are ignored and the window
            ' becomes the whole current processing month, from its first day to the month end date
            ' in process control.
            If InvokedFrom = InvokedFromTypeEnum.DataManagementView Then

                msEndDate = oProcessControl.CurrentMonthEndDate
                msStartDate = WIC.Common.Utilities.GetMonthStartDate(Convert.ToDateTime(msEndDate))

            End If

            sTmpTableName = oSystemMgr.GetTempTableName()

            ' An empty name skips every database step, so the returned ReportData carries no name,
            ' parameters or rows.
            If Len(sTmpTableName) > 0 Then

                CreateTempTable(sTmpTableName)

                GetStateBusinessRules()

                InsertRecords(sTmpTableName)

                oReportData.SetReportParameters(GetReportParameters)
                oReportData.SetReportData(GetDataset(sTmpTableName))
                oReportData.ReportName = SmallVolumeVendorReportName

            End If

        Catch ex As Exception

            Throw ex

        Finally

            oSystemMgr = Nothing

            ' Dropping in Finally removes the temp table even when the insert or the read fails
            ' partway.
            If Not DBHelper Is Nothing Then
                DropTable(sTmpTableName)
            End If


            ' The connection is closed only outside a transaction, so a caller's open transaction
            ' is left untouched.
            If Not DBHelper.inTransaction Then

                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then

                    DBHelper.DatabaseConnection.Close()

                End If

            End If
        End Try

        Return oReportData

    End Function


    ''' <summary>
    ''' create temp table to temporarily hold small volume vendors data until it is dropped by calling
    ''' application
    ''' </summary>
    Private Sub CreateTempTable(ByVal tempTableName As String)

        ' Every column is VARCHAR, including the counts and the amount, which is why GetDataset
        ' declares all columns as strings. COUNT_P is two characters wide; only groups below the
        ' threshold are inserted, so the threshold bounds what that column must hold.
        Dim strSQL As StringBuilder = New StringBuilder

        Try
            strSQL.Append("CREATE TABLE " & DBQualifier & tempTableName & " ( ")
            strSQL.Append(TempTabPeerGroup + Space(1) + "VARCHAR(2), ")
            strSQL.Append(TempTabVendorCode + Space(1) + "VARCHAR(6), ")
            strSQL.Append(TempTabTradeName + Space(1) + "VARCHAR(50),")
            strSQL.Append(TempTabPhysicalAddress1 + Space(1) + "VARCHAR(50), ")
            strSQL.Append(TempTabPhysicalAddress2 + Space(1) + "VARCHAR(50), ")
            strSQL.Append(TempTabPhysicalCity + Space(1) + "VARCHAR(30), ")
            strSQL.Append(TempTabPhysicalZip + Space(1) + "VARCHAR(9), ")
            strSQL.Append(TempTabCountP + Space(1) + "VARCHAR(2), ")
            strSQL.Append(TempTabCountFI + Space(1) + "VARCHAR(10), ")
            strSQL.Append(TempTabRedeemedAmount + Space(1) + "VARCHAR(15)) ")


            DBHelper.ExecuteNonQuery(strSQL.ToString)

        Catch ex As Exception

            Throw ex

        Finally

            strSQL = Nothing

            If Not DBHelper.inTransaction Then

                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then

                    DBHelper.DatabaseConnection.Close()

                End If

            End If

        End Try

    End Sub


    ''' <summary>
    ''' insert records into the temp table
    ''' </summary>
    Private Sub InsertRecords(ByVal tempTableName As String)

        ' The inner query groups paid food instruments by peer group and vendor. It counts
        ' distinct StateWICID values as CountP, counts SerialNo as CountFI and sums PaidAmt. The
        ' outer query joins each group to v_Vendor on both keys and keeps groups with CountP below
        ' the threshold. For example, with a threshold of 10, a vendor with 9 distinct
        ' participants is inserted and one with 10 is not.
        Dim strSQL As StringBuilder = New StringBuilder

        Try

            Try

                strSQL.Length = 0
                strSQL.Append("INSERT INTO " & DBQualifier & tempTableName & vbCrLf)
                strSQL.Append(" SELECT " & vbCrLf)
                strSQL.Append("      CountFoodInstrument.PeerGroup AS PEER_GROUP" & vbCrLf)
                strSQL.Append("      ,CountFoodInstrument.Vendorid AS VENDOR_CODE" & vbCrLf)
                strSQL.Append("      ,Vendor.TradeName  as VENDOR_TRADENAME " & vbCrLf)
                strSQL.Append("      ,Vendor.PhysicalAddress1 as VENDOR_PHYSICALADDRESS1" & vbCrLf)
                strSQL.Append("      ,Vendor.PhysicalAddress2 as VENDOR_PHYSICALADDRESS2" & vbCrLf)
                strSQL.Append("      ,Vendor.PhysicalCity as VENDOR_PHYSICALCITY " & vbCrLf)
                strSQL.Append("      ,Vendor.PHYSICALZIPCODE as VENDOR_PHYSICALZIP " & vbCrLf)
                strSQL.Append("      ,CountFoodInstrument.CountP  as COUNT_P" & vbCrLf)
                strSQL.Append("      ,CountFoodInstrument.CountFI as COUNT_FI" & vbCrLf)
                strSQL.Append("      ,cast(CountFoodInstrument.RedeemedAmount as varchar(15)) as REDEEMED_AMOUNT" & vbCrLf)
                strSQL.Append(" FROM " & vbCrLf)
                strSQL.Append("   (SELECT " & vbCrLf)
                strSQL.Append("      FI2.PeerGroup" & vbCrLf)
                strSQL.Append("      ,FI2.VendorID" & vbCrLf)
                strSQL.Append("      ,count( distinct FIS.StateWICID) As CountP" & vbCrLf)
                strSQL.Append("      ,count(SerialNo) As CountFI" & vbCrLf)
                strSQL.Append("      ,Sum(PaidAmt) As RedeemedAmount" & vbCrLf)
                strSQL.Append("   FROM FoodInstrument FI2 " & vbCrLf)
                strSQL.Append("     JOIN FoodInstrumentSet FIS ON FI2.FoodInstrumentSetId=FIS.FoodInstrumentSetId" & vbCrLf)
                ' Single quotes in the date strings are doubled so each value stays inside its
                ' literal. BETWEEN includes both endpoints, so instruments paid on the start or
                ' end date are counted.
                strSQL.Append("   WHERE FI2.PaidDate BETWEEN '" & Replace(StartDate, "'", "''") & "' AND '" & Replace(EndDate, "'", "''") & "'" & vbCrLf)
                strSQL.Append("   GROUP BY FI2.PeerGroup" & vbCrLf)
                strSQL.Append("      ,FI2.VendorID" & vbCrLf)
                strSQL.Append("  ) CountFoodInstrument" & vbCrLf)
                strSQL.Append(",v_Vendor Vendor " & vbCrLf)
                ' A strict less-than comparison, so a vendor exactly at the threshold is excluded.
                strSQL.Append(" WHERE CountFoodInstrument.CountP < " & msSmallVol_Thresh & vbCrLf)
                strSQL.Append(" AND CountFoodInstrument.PeerGroup=Vendor.PeerGroup " & vbCrLf)
                strSQL.Append(" AND CountFoodInstrument.VendorID=Vendor.VENDORID " & vbCrLf)
                strSQL.Append(" ORDER BY " & vbCrLf)
                strSQL.Append("  Vendor.PeerGroup, " & vbCrLf)
                strSQL.Append("  Vendor.VendorID " & vbCrLf)

                ' Rows go straight into the temp table on the server; nothing is read back here.
                DBHelper.ExecuteNonQuery(strSQL.ToString)

            Catch ex As Exception
                Throw ex
            End Try

        Finally

            If Not DBHelper.inTransaction Then

                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then

                    DBHelper.DatabaseConnection.Close()

                End If

            End If

        End Try


    End Sub

    ''' <summary>
    ''' Reads the total-redeem condition and the small-volume threshold from StateBusinessRules by
    ''' CategoryId, querying each only while its cached field is blank. ExecuteScalar returns the
    ''' first column of the first matching row.
    ''' </summary>
    Sub GetStateBusinessRules()
        Try
            If msTotalRedeem.Trim = String.Empty Then
                msTotalRedeem = CStr(DBHelper.ExecuteScalar("SELECT Value FROM StateBusinessRules WHERE CategoryId='VNDR_SMALLVOL_TOTALREDEEM'"))
            End If
            If msSmallVol_Thresh.Trim = String.Empty Then
                msSmallVol_Thresh = CStr(DBHelper.ExecuteScalar("SELECT Value FROM StateBusinessRules WHERE CategoryId='VNDR_SMALLVOL_THRESHOLD'"))
            End If
        Catch ex As Exception

            Throw ex

        Finally

            If Not DBHelper.inTransaction Then

                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then

                    DBHelper.DatabaseConnection.Close()

                End If

            End If

        End Try
    End Sub

    ''' <summary>
    ''' Builds five parameters in fixed positions: heading, fiscal period, redeem condition,
    ''' threshold and user name. StartDate must already be set, because the fiscal period is derived
    ''' from it.
    ''' </summary>
    Private Function GetReportParameters() As IReportParameter()

        Dim oReportParameter As ReportParameter = New ReportParameter
        Dim oReportParameters() As ReportParameter

        Try

            oReportParameters = Array.CreateInstance(oReportParameter.GetType(), 5)

            oReportParameters(0) = New ReportParameter
            oReportParameters(0).Name = RptParamHeading
            oReportParameters(0).Value = mReportHeading

            oReportParameters(1) = New ReportParameter
            oReportParameters(1).Name = RptParamFiscalPeriod
            ' The fiscal period is the year followed by the two-digit month. For example, year
            ' 2020 and month 7 give 202007, because PadLeft turns "7" into "07".
            oReportParameters(1).Value = Year(CDate(StartDate)) & Month(CDate(StartDate)).ToString.PadLeft(2, "0")

            oReportParameters(2) = New ReportParameter
            oReportParameters(2).Name = RptParamRedeemCondition
            oReportParameters(2).Value = msTotalRedeem

            oReportParameters(3) = New ReportParameter
            oReportParameters(3).Name = RptParamSmallVolThresh
            oReportParameters(3).Value = msSmallVol_Thresh

            oReportParameters(4) = New ReportParameter
            oReportParameters(4).Name = "USERNAME"
            ' A missing staff member becomes an empty string, so the USERNAME parameter always
            ' carries a value.
            If mStaffMember Is Nothing Then
                mStaffMember = ""
            End If
            oReportParameters(4).Value = mStaffMember

        Catch ex As Exception

            Throw ex

        End Try

        Return oReportParameters

    End Function

    ''' <summary>
    ''' Copies the temp table rows into a new DataTable named SmallVolumeVndrs_ttx, whose string
    ''' columns mirror the temp table. It also appends REDEEMED_CONDITION and THRESHOLD_NUMBER,
    ''' which are not filled here.
    ''' </summary>
    Private Function GetDataset(ByVal tempTableName As String) As DataSet

        Dim dtSet As DataSet = New DataSet
        Dim dsSet As DataSet
        Dim col As DataColumn
        Dim dtTable As DataTable = New DataTable
        Dim dtRow As DataRow

        Try

            ' Selecting every column from the temp table yields the ten columns created by
            ' CreateTempTable.
            dsSet = DBHelper.ExecuteDataSet("SELECT * FROM " & DBQualifier & tempTableName)

            dtTable.TableName = "SmallVolumeVndrs_ttx"

            col = New DataColumn
            col.ColumnName = TempTabPeerGroup
            col.DataType = GetType(String)
            col.MaxLength = 2
            dtTable.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = TempTabVendorCode
            col.DataType = GetType(String)
            col.MaxLength = 6
            dtTable.Columns.Add(col)


            col = New DataColumn
            col.ColumnName = TempTabTradeName
            col.DataType = GetType(String)
            col.MaxLength = 50
            dtTable.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = TempTabPhysicalAddress1
            col.DataType = GetType(String)
            col.MaxLength = 50
            dtTable.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = TempTabPhysicalAddress2
            col.DataType = GetType(String)
            col.MaxLength = 50
            dtTable.Columns.Add(col)


            col = New DataColumn
            col.ColumnName = TempTabPhysicalCity
            col.DataType = GetType(String)
            col.MaxLength = 30
            dtTable.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = TempTabPhysicalZip
            col.DataType = GetType(String)
            col.MaxLength = 9
            dtTable.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = TempTabCountP
            col.DataType = GetType(String)
            col.MaxLength = 2
            dtTable.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = TempTabCountFI
            col.DataType = GetType(String)
            col.MaxLength = 10
            dtTable.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = TempTabRedeemedAmount
            col.DataType = GetType(String)
            col.MaxLength = 30
            dtTable.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = "REDEEMED_CONDITION"
            col.DataType = GetType(String)
            col.MaxLength = 1
            dtTable.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = "THRESHOLD_NUMBER"
            col.DataType = GetType(String)
            col.MaxLength = 2
            dtTable.Columns.Add(col)

            ' Builds one destination row per source row; an empty temp table yields a DataTable
            ' with columns but no rows.
            For Each dtSourceRow As DataRow In dsSet.Tables(0).Rows

                dtRow = dtTable.NewRow

                ' The loop bound is the source column count, ten, but names are taken from the
                ' destination columns by index. Only the first ten destination columns are copied,
                ' and the two appended columns stay DBNull. Every destination name in that range
                ' must also exist in the source, or the lookup throws.
                For i As Integer = 0 To dsSet.Tables(0).Columns.Count - 1
                    dtRow(dtTable.Columns.Item(i).ColumnName) = dtSourceRow(dtTable.Columns.Item(i).ColumnName)
                Next

                dtTable.Rows.Add(dtRow)

            Next

            ' The DataSet holds this single table, which GetReportData passes to SetReportData.
            dtSet.Tables.Add(dtTable)

        Catch ex As Exception

            Throw ex

        Finally

            If Not DBHelper.inTransaction Then

                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then

                    DBHelper.DatabaseConnection.Close()

                End If

            End If
        End Try

        Return dtSet

    End Function

End Class
