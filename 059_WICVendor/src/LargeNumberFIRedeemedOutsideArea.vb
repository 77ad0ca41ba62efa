' Builds a report of vendors with many food instruments paid at agencies outside the local
' agencies associated with them in VendorLAAssociation, over a StartDate–EndDate range.
' GetReportData drives the work: it creates a temp table, reads the threshold, fills the table
' through InsertRecords, and can flag VendorHighRisk. It then builds the report parameters and a
' dataset from the table and drops the table in its Finally block. The temp table name in
' mTempTableName is shared state, so CreateTempTable must run before InsertRecords,
' UpdateVendorOutsideArea and GetDataset.
Imports Wic.Reporting
Imports WIC.Utilities
Imports System.Text
Public Class LargeNumberFIRedeemedOutsideArea
    Inherits VendorReportingBase

    ''' <summary>
    ''' The VendorHighRisk update runs only when this flag and mbInvokedByMonthEnd are both true.
    ''' </summary>
    Private mbUpdateHighRisk As Boolean
    Private msStartDate As String
    Private msEndDate As String
    ''' <summary>
    ''' When true, GetReportData replaces the caller's StartDate and EndDate with month-end values
    ''' and allows the high-risk update.
    ''' </summary>
    Private mbInvokedByMonthEnd As Boolean

    ''' <summary>
    ''' Set by CreateTempTable from SystemManager. It stays empty until then, which lets
    ''' DropTempTable skip the drop if creation never got a name.
    ''' </summary>
    Private mTempTableName As String
    Private mReportData As New ReportData
    ''' <summary>
    ''' The scalar from StateBusinessRules is converted to Integer on assignment, so a missing or
    ''' non-numeric rule fails there. It is then concatenated into the HAVING clause of
    ''' InsertRecords.
    ''' </summary>
    Private Threshold As Integer

    Private Const QRY_LARGENBRFIRRDMDOUTSIDEAREA As String = "qryLargeNbrFIRdmdOutsideArea"

    Private Const msLRG_NBR_FI_RDMD_OUTSIDEAREA As String = "LargeNbrFIRdmdOutsideArea.rpt"

    Private Const TableVendorLAAssociation As String = "VendorLAAssociation"
    Private Const FoodInstrumentSet As String = "FoodInstrumentSet"

    Private Const TempTableVendorCode As String = "VendorCode"
    Private Const TempTableSharedvendor As String = "SharedVendor"
    Private Const TempTableAgencyId As String = "AgencyID"
    Private Const TempTableAgencyName As String = "Name"
    Private Const TempTableQuantity As String = "Quantity"
    Private Const TempTableTotalQuantity As String = "TotalQuantity"
    Private Const FoodInstrumentSetId As String = "FOODINSTRUMENTSETID"

    Private Const ReportHeadingParameter As String = "RPTHEADING"
    Private Const FedFiscalYearParameter As String = "FiscalPeriod"

    ''' <summary>
    ''' The value is embedded as a SQL date literal and also parsed with CDate for the high-risk
    ''' month and the FiscalPeriod parameter, so it must be a date string both sides accept.
    ''' </summary>
    Public Property StartDate() As String
        Get
            Return msStartDate
        End Get
        Set(ByVal Value As String)
            msStartDate = Value
        End Set
    End Property

    Public Property EndDate() As String
        Get
            Return msEndDate
        End Get
        Set(ByVal Value As String)
            msEndDate = Value
        End Set
    End Property

    Public Property UpdateHighRisk() As Boolean
        Get
            Return mbUpdateHighRisk
        End Get
        Set(ByVal Value As Boolean)
            mbUpdateHighRisk = Value
        End Set
    End Property

    Public Function GetReportData() As ReportData

        Try
            ' Month-end runs ignore any dates set through the properties.
            If mbInvokedByMonthEnd Then
                'Set Parameters for Month End processing.
                msEndDate = mMonthEndDate
                msStartDate = WIC.Common.Utilities.DetermineFedStartDate(mProcessControl.CalendarMonthEndDate, _
                                                              mProcessControl.CurrentMonthEndDateYYYYMM)
            End If
            CreateTempTable()
            ' Must run before InsertRecords, because the threshold is read when the SQL string is
            ' built.
            Threshold = DBHelper.ExecuteScalar("SELECT value FROM StateBusinessRules WHERE Categoryid='VNDR_LARGE_NUM_FI_REDEEM_THRESHOLD'")
            InsertRecords()
            If mbInvokedByMonthEnd AndAlso UpdateHighRisk Then
                UpdateVendorOutsideArea()
            End If

            mReportData.SetReportParameters(SetReportParms())
            mReportData.SetReportData(GetDataset())
            Return mReportData
        Catch ex As Exception
            Throw ex
        Finally
            ' Runs on success and failure alike, so the temp table never outlives the call.
            DropTempTable()
        End Try
    End Function

    ''' <summary>
    ''' Fills the temp table. Q counts serial numbers per vendor and agency for instruments paid in
    ''' the range whose agency is null or not associated with that vendor. SHAREDAGENCY marks a
    ''' vendor 'Y' when it has two or more associated agencies. QALL sums the same counts per vendor
    ''' and keeps only vendors above Threshold. The outer query Z adds the agency name.
    ''' </summary>
    Private Function InsertRecords() As Integer
        Dim dsRecords As New DataSet
        Dim Strvar As String
        Dim sql As String
        Try
            Strvar = "VNDR_LARGE_NUM_FI_REDEEM_THRESHOLD"

            'Purpose: Fills the temp table with FI's redeemed outside the vendor's area, for vendors over the threshold

            sql = "INSERT INTO " & DBQualifier & mTempTableName & vbCrLf
            sql = sql & "SELECT" & vbCrLf
            sql = sql & "   Z.VendorCode" & vbCrLf
            sql = sql & ", Z.SharedVendor" & vbCrLf
            sql = sql & ", Z.AgencyID AS AgencyID" & vbCrLf
            ' A real agency gets its name from Agency; the blank that stands in for a null agency
            ' becomes '***UNKNOWN***'.
            sql = sql & ", CASE WHEN Z.AgencyID <> ' ' THEN ( SELECT A.Name AS Name" & vbCrLf
            sql = sql & " FROM " & vbCrLf
            sql = sql & DBQualifier & "Agency A " & vbCrLf
            sql = sql & " WHERE " & vbCrLf
            sql = sql & " A. AgencyID = Z.AgencyID) " & vbCrLf
            sql = sql & " WHEN Z.AgencyID = ' ' THEN '***UNKNOWN***' END  AS Name" & vbCrLf
            sql = sql & ", Z.Quantity" & vbCrLf
            sql = sql & " FROM " & vbCrLf
            sql = sql & " (SELECT" & vbCrLf
            sql = sql & "   Q.VendorID AS VendorCode" & vbCrLf
            sql = sql & ", SHAREDAGENCY.SharedVendor" & vbCrLf
            sql = sql & ", Q.AgencyID AS AgencyID" & vbCrLf
            sql = sql & ", Q.Quantity" & vbCrLf
            sql = sql & " FROM " & vbCrLf
            sql = sql & " (SELECT " & vbCrLf
            sql = sql & " V.VendorID" & vbCrLf
            ' The inner join to v_Vendor means a vendor with no association rows gets no
            ' SHAREDAGENCY row and so never reaches the report.
            sql = sql & ", CASE WHEN COUNT(VLAA.AgencyID) >= 2 THEN 'Y' ELSE 'N' END AS SharedVendor" & vbCrLf
            sql = sql & " FROM " & vbCrLf
            sql = sql & "VendorLAAssociation VLAA " & vbCrLf
            sql = sql & " , v_Vendor V " & vbCrLf
            sql = sql & " WHERE " & vbCrLf
            sql = sql & " VLAA.VendorID = V.VendorID" & vbCrLf
            sql = sql & " GROUP BY " & vbCrLf
            sql = sql & " V.VendorID" & vbCrLf
            sql = sql & " ) SHAREDAGENCY " & vbCrLf
            sql = sql & ", (SELECT VendorID" & vbCrLf
            ' A null agency is mapped to a single space, so those instruments group together and
            ' match the blank test in the name CASE.
            sql = sql & ", IsNull(AgencyID, ' ') AS AgencyID" & vbCrLf
            sql = sql & ", COUNT(SerialNo ) AS Quantity" & vbCrLf
            sql = sql & " FROM " & vbCrLf
            sql = sql & DBQualifier & "FoodInstrument X , "
            sql = sql & DBQualifier & "FoodInstrumentSet FS " & vbCrLf
            sql = sql & "WHERE" & vbCrLf
            sql = sql & "FS.FOODINSTRUMENTSETID = X.FOODINSTRUMENTSETID and "
            ' Quotes in the dates are doubled so they stay inside the literal. BETWEEN includes
            ' both end dates.
            sql = sql & "PaidDate BETWEEN '" & Replace(StartDate, "'", "''") & "' AND '" & Replace(EndDate, "'", "''") & "'" & vbCrLf
            sql = sql & " AND ((AgencyID NOT IN " & vbCrLf
            sql = sql & " (SELECT " & vbCrLf
            sql = sql & "AgencyID" & vbCrLf
            sql = sql & " FROM "
            sql = sql & "VendorLAAssociation VLA " & vbCrLf
            sql = sql & " WHERE " & vbCrLf
            sql = sql & " VLA.VendorID = X.VendorID" & vbCrLf
            ' NOT IN gives unknown for a null AgencyID, so null agencies are admitted only by this
            ' explicit test.
            sql = sql & " ) OR (AgencyID IS NULL " & vbCrLf
            sql = sql & " )))"
            sql = sql & " GROUP BY " & vbCrLf
            sql = sql & "VendorID" & vbCrLf
            sql = sql & ", AgencyID" & vbCrLf
            sql = sql & ") Q " & vbCrLf
            ' QALL repeats Q's subquery to get one total per vendor. Example: 30 instruments at
            ' one outside agency plus 25 with no agency total 55. A threshold of 50 keeps both of
            ' that vendor's rows; a threshold of 60 drops both.
            sql = sql & ", (SELECT VendorID" & vbCrLf
            sql = sql & ", SUM (Q.Quantity) As Quantity" & vbCrLf
            sql = sql & " FROM " & vbCrLf
            sql = sql & " (SELECT VendorID" & vbCrLf
            sql = sql & ", IsNull(AgencyID, ' ') AS AgencyID" & vbCrLf
            sql = sql & ", COUNT(SerialNo ) AS Quantity" & vbCrLf
            sql = sql & " FROM " & vbCrLf
            sql = sql & DBQualifier & "FoodInstrument X  , "
            sql = sql & DBQualifier & "FoodInstrumentSet FS " & vbCrLf
            sql = sql & "WHERE" & vbCrLf
            sql = sql & "FS.FOODINSTRUMENTSETID = X.FOODINSTRUMENTSETID and "
            sql = sql & "PaidDate BETWEEN '" & Replace(StartDate, "'", "''") & "' AND '" & Replace(EndDate, "'", "''") & "'" & vbCrLf
            sql = sql & " AND ((AgencyID NOT IN " & vbCrLf
            sql = sql & " (SELECT " & vbCrLf
            sql = sql & "AgencyID" & vbCrLf
            sql = sql & " FROM "
            sql = sql & "VendorLAAssociation VLA " & vbCrLf
            sql = sql & " WHERE " & vbCrLf
            sql = sql & " VLA.VendorID = X.VendorID" & vbCrLf
            sql = sql & " ) "
            sql = sql & " OR (AgencyID IS NULL " & vbCrLf
            sql = sql & " ))) "
            sql = sql & " GROUP BY " & vbCrLf
            sql = sql & "VendorID" & vbCrLf
            sql = sql & ", AgencyID" & vbCrLf
            sql = sql & ") Q " & vbCrLf
            sql = sql & " GROUP BY " & vbCrLf
            sql = sql & "VendorID" & vbCrLf
            ' The comparison is strict, so a total equal to the threshold is left out.
            sql = sql & " HAVING SUM(Q.Quantity) > " & Threshold & vbCrLf
            sql = sql & ") QALL " & vbCrLf
            sql = sql & " WHERE " & vbCrLf
            sql = sql & "Q.VendorID = SHAREDAGENCY.VendorID" & vbCrLf
            sql = sql & " AND Q.VendorID = SHAREDAGENCY.VendorID" & vbCrLf
            sql = sql & " AND Q.VendorID = QALL.VendorID" & vbCrLf
            sql = sql & ")Z"

            'EXECUTE THE SQL
            dsRecords = DBHelper.ExecuteDataSet(sql)

            Return Nothing

        Catch ex As Exception
            Throw ex
        Finally
            ' While a transaction is open, the connection is left open so the caller's transaction
            ' survives.
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Sets OutsideArea to 'Y' on VendorHighRisk rows whose vendor is in the temp table and whose
    ''' HighRiskMonth is the year and two-digit month of StartDate. A StartDate in March gives the
    ''' year followed by 03. Rows for other months are untouched.
    ''' </summary>
    Private Function UpdateVendorOutsideArea() As Integer

        Try
            Dim sSql As String
            sSql = "UPDATE V " & vbCrLf
            sSql = sSql & "SET OutsideArea = 'Y'" & vbCrLf
            sSql = sSql & "FROM " & DBQualifier & "VendorHighRisk V " & vbCrLf
            sSql = sSql & "WHERE EXISTS(" & vbCrLf
            sSql = sSql & "SELECT T.VendorCode" & vbCrLf
            sSql = sSql & "FROM " & DBQualifier & mTempTableName & " T " & vbCrLf
            sSql = sSql & "WHERE T.VendorCode = V.VendorID" & vbCrLf
            ' PadLeft keeps months below 10 at two digits, so the key matches a six-character
            ' year-month value.
            sSql = sSql & "AND V.HighRiskMonth = '" & CStr(Year(CDate(StartDate))) & CStr(Month(CDate(StartDate))).PadLeft(2, "0"c) & "')" & vbCrLf
            DBHelper.ExecuteNonQuery(sSql)

            Return Nothing

        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Gets all the parameters for use in the Report.
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Private Function SetReportParms() As ReportParameter()
        Dim param As New ReportParameter
        Try

            ' Bound 2 declares three elements, indexes 0 to 2.
            Dim params(2) As ReportParameter
            params(0) = New ReportParameter
            params(0).Name = ReportHeadingParameter
            params(0).Value = mReportHeading

            params(1) = New ReportParameter
            params(1).Name = FedFiscalYearParameter
            ' The value is the year and zero-padded month of StartDate, built as in
            ' UpdateVendorOutsideArea, not a computed fiscal year.
            params(1).Value = CStr(Year(CDate(StartDate))) & CStr(Month(CDate(StartDate))).PadLeft(2, "0"c)

            params(2) = New ReportParameter
            params(2).Name = "USERNAME"
            params(2).Value = mStaffMember

            Return params

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' The column names come from the same constants GetDataset uses to copy values by name, so
    ''' renaming one changes both.
    ''' </summary>
    Private Sub CreateTempTable()
        Dim sdb As New StringBuilder
        Dim manager As New SystemManager
        Try
            mTempTableName = manager.GetTempTableName
            sdb.Append("CREATE TABLE ").Append(DBQualifier).Append(mTempTableName).Append(" ( ")
            sdb.Append(TempTableVendorCode).Append(Space(1)).Append("VARCHAR (6), ")
            sdb.Append(TempTableSharedvendor).Append(Space(1)).Append("VARCHAR (1), ")
            sdb.Append(TempTableAgencyId).Append(Space(1)).Append("VARCHAR (3), ")
            sdb.Append(TempTableAgencyName).Append(Space(1)).Append("VARCHAR (50), ")
            ' NUMERIC(7,2) holds counts up to 99999.99, and the INSERT fails if a vendor-agency
            ' count is larger.
            sdb.Append(TempTableQuantity).Append(Space(1)).Append("NUMERIC(7,2)) ")
            CreateTable(sdb.ToString)

        Catch ex As Exception
            Throw ex
        Finally
            manager = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Trim guards against stray spaces in the generated name.
    ''' </summary>
    Private Sub DropTempTable()
        If Len(mTempTableName) > 0 Then
            DropTable(mTempTableName.Trim)
        End If
    End Sub

    Private Function GetDataset() As DataSet
        Try
            Dim ds As DataSet
            Dim dc As DataColumn
            Dim dstxt As New DataSet
            Dim dttxt As DataTable
            Dim row As DataRow
            Dim trow As DataRow
            Dim colindex As Integer

            ' Rows for agency '88' are left out of the report even though UpdateVendorOutsideArea
            ' counted them. Casting the agency to int sorts agencies numerically within each
            ' vendor. In SQL Server the blank unknown agency casts to 0, so it sorts first.
            ds = DBHelper.ExecuteDataSet("SELECT * FROM " & DBQualifier & mTempTableName + " where agencyid<>'88' order by VendorCode,cast(agencyid as int) asc ")

            ' The columns repeat the temp table's names and lengths, except Quantity, which
            ' becomes a Double.
            dttxt = New DataTable()
            dttxt.TableName = "LargeNbrFIRdmdOutsideArea_ttx"
            dc = New DataColumn()
            dc.ColumnName = TempTableVendorCode
            dc.DataType = GetType(System.String)
            dc.MaxLength = 6
            dttxt.Columns.Add(dc)
            dc = New DataColumn()
            dc.ColumnName = TempTableSharedvendor
            dc.DataType = GetType(System.String)
            dc.MaxLength = 1
            dttxt.Columns.Add(dc)
            dc = New DataColumn()
            dc.ColumnName = TempTableAgencyId
            dc.DataType = GetType(System.String)
            dc.MaxLength = 3
            dttxt.Columns.Add(dc)
            dc = New DataColumn()
            dc.ColumnName = TempTableAgencyName
            dc.DataType = GetType(System.String)
            dc.MaxLength = 50
            dttxt.Columns.Add(dc)
            dc = New DataColumn()
            dc.ColumnName = TempTableQuantity
            dc.DataType = GetType(System.Double)
            dttxt.Columns.Add(dc)

            ' The copy is by column name, and the loop bound comes from the source table. This
            ' works because SELECT * returns the same five columns; an extra temp column would
            ' overrun dttxt's column list.
            For Each trow In ds.Tables(0).Rows
                row = dttxt.NewRow
                For colindex = 0 To ds.Tables(0).Columns.Count - 1
                    row(dttxt.Columns.Item(colindex).ColumnName) = trow(dttxt.Columns.Item(colindex).ColumnName)
                Next
                dttxt.Rows.Add(row)
            Next

            ' The caller receives a new dataset holding only this table, not the one read from the
            ' database.
            dstxt.Tables.Add(dttxt)
            Return dstxt

        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

End Class
