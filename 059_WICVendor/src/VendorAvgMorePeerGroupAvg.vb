' Builds the data for a report of vendors whose average paid amount per food instrument is more
' than 10% above their peer group's average for one month, in any of three status categories.
' GetReportData drives the sequence: it sets the month dates, creates a scratch table named by
' SystemManager, and fills that table through InsertRecords and Insert_VendorGroupAvg_Data. It can
' then flag VendorHighRisk rows, and it copies the scratch table into an in-memory DataSet that
' goes into a ReportData with three parameters. The table name in mTempTable is the state that
' every step shares. Each database step closes the shared DBHelper connection when it finishes,
' unless a transaction is open.
Imports WIC.Vendor.VendorAvgMorePeerGroupAvg

Public Class VendorAvgMorePeerGroupAvg
    Inherits VendorReportingBase

    Private SelectedCCYYMM, Printer, ReportLocation, mReportName As String
    ''' <summary>
    ''' Receives the report parameters and the copied dataset in GetReportData, and is what that
    ''' method returns. It is created once per instance, so a second call fills the same object
    ''' again.
    ''' </summary>
    Private mReportData As New WIC.Reporting.ReportData
    ''' <summary>
    ''' Scratch table name from SystemManager. Every later step reads it, and GetReportData's
    ''' Finally block drops the table, so the table exists only during that call.
    ''' </summary>
    Private mTempTable As String
    Private mIsHighRisk As Boolean
    Private Const ReportName As String = "VendorAvgMore10PctAboveGrpAvg.rpt"
    Private ReportDestination As Integer

    ''' <summary>
    ''' When True on a cycle run, GetReportData also marks the vendors that passed the test in
    ''' VendorHighRisk. Otherwise only the report data is produced.
    ''' </summary>
    Public Property IsHighRisk() As Boolean
        Get
            Return mIsHighRisk
        End Get
        Set(ByVal Value As Boolean)
            mIsHighRisk = Value
        End Set
    End Property

    ''' <summary>
    ''' Order matters here. The dates must be set before InsertRecords builds its date range. The
    ''' scratch table must be filled before UpdateVendorHighRisk and GetDataset read it.
    ''' </summary>
    Public Function GetReportData() As WIC.Reporting.ReportData
        Dim pc As WIC.Utilities.ProcessControl
        Dim sm As WIC.Utilities.SystemManager
        Try
            'Arch date usage was removed due to overlap
            'with small retailer report.
            'We will compare all vendors\ their group's vendor avgs (not based on arch date)
            'against 110% of the high risk vendors' \ group\(not based on arch date) avgs.
            'The group avgs will be updated with the vendor avgs when the difference is <= 10%

            'Get the process control information
            pc = New WIC.Utilities.ProcessControl
            sm = New WIC.Utilities.SystemManager
            pc = sm.GetProcessControlInformation
            ' A cycle run takes its month end and year-month from the process control record and
            ' derives the start date from the month end. Other callers set their dates through
            ' BuildDates.
            If mInvokedFrom = WIC.Common.InvokedFromTypeEnum.Cycle Then
                mMonthEndDate = pc.CurrentMonthEndDate
                mMonthStartDate = WIC.Common.Utilities.GetMonthStartDate(CDate(mMonthEndDate))
                SelectedYearMonth = pc.CurrentMonthEndDateYYYYMM
            Else
                BuildDates()
            End If

            ' The CREATE TABLE text from BuildTempTable runs before any insert, using the name
            ' fetched here.
            mTempTable = sm.GetTempTableName
            CreateTable(BuildTempTable)

            'Add data to the temp table for reporting
            InsertRecords()

            'If the view was invoked from the SubProcessControl screen & batch
            'update the Overage10pct field in the Vendor record.
            If InvokedFrom = WIC.Common.InvokedFromTypeEnum.Cycle And IsHighRisk Then
                UpdateVendorHighRisk()
            End If

            'Get the Report Heading
            ReportHeading = WIC.LocalCache.BusinessRules.GetReportHeading

            'Pass the Report Parameters to the report (with data)
            mReportData.SetReportParameters(CreateReportParameters)

            'Pass the datset to the report
            mReportData.SetReportData(GetDataset)

            Return mReportData

        Catch ex As Exception
            ' Rethrowing keeps the original stack trace, and the Finally block still runs.
            Throw
        Finally
            'Drop the temp table used to create the report
            sm = Nothing
            ' Runs on success and on failure. GetDataset has already copied the rows into memory,
            ' so dropping the table here leaves the returned data intact.
            DropTable(mTempTable)
        End Try
    End Function

    ''' <summary>
    ''' Column widths limit what the inserts can hold: averages are NUMERIC(5,2), so at most 999.99;
    ''' counts are NUMERIC(7,0) and amounts NUMERIC(9,2). A larger value makes the insert fail.
    ''' These names, some taken from constants, must match the literal column names in
    ''' Insert_VendorGroupAvg_Data and the names that GetDataset copies.
    ''' </summary>
    Private Function BuildTempTable() As String
        'Creates the table sql command
        Try
            Dim SQL As String = "CREATE TABLE " & DBQualifier & mTempTable & " ( "

            ' RowType holds '1' for a vendor row and '2' for a peer group summary row, as set by
            ' the query in InsertRecords.
            SQL &= TEMPTABLEROWTYPE & Space(1) & "VARCHAR (1), "
            SQL &= "PeerGroup" & Space(1) & "VARCHAR (2), "
            SQL &= TEMPTABLEPEERGROUPDESC & Space(1) & "VARCHAR (50), "
            SQL &= "VendorID" & Space(1) & "VARCHAR (6), "
            SQL &= TableVendorTradeName & Space(1) & "VARCHAR (50), "
            SQL &= TableVendorPhysicalAddress1 & Space(1) & "VARCHAR (50), "
            SQL &= TableVendorPhysicalAddress2 & Space(1) & "VARCHAR (50), "
            SQL &= TableVendorPhysicalCity & Space(1) & "VARCHAR (30), "
            SQL &= TEMPTABLESTATEcd & Space(1) & "VARCHAR (2), "
            SQL &= TEMPTABLEZIPCODE & Space(1) & "VARCHAR (9), "
            ' Vendor averages are nonzero only on '1' rows. Insert_VendorGroupAvg_Data writes the
            ' group averages onto both kinds of row.
            SQL &= TEMPTABLEVENDORAVGIF & Space(1) & "NUMERIC (5,2), "
            SQL &= TEMPTABLEVENDORAVGPB & Space(1) & "NUMERIC (5,2), "
            SQL &= TEMPTABLEVENDORAVGNC & Space(1) & "NUMERIC (5,2), "
            SQL &= TEMPTABLEGROUPAVGIF & Space(1) & "NUMERIC (5,2), "
            SQL &= TEMPTABLEGROUPAVGPB & Space(1) & "NUMERIC (5,2), "
            SQL &= TEMPTABLEGROUPAVGNC & Space(1) & "NUMERIC (5,2), "
            ' Peer group counts and amounts are nonzero only on '2' rows; vendor rows carry the
            ' zeros from the query.
            SQL &= TEMPTABLEPEERGROUPFIRDMDIF & Space(1) & "NUMERIC (7,0), "
            SQL &= TEMPTABLEPEERGROUPFIRDMDPB & Space(1) & "NUMERIC (7,0), "
            SQL &= TEMPTABLEPEERGROUPFIRDMDNC & Space(1) & "NUMERIC (7,0), "
            SQL &= TEMPTABLEPEERGROUPAMTRDMDIF & Space(1) & "NUMERIC (9,2), "
            SQL &= TEMPTABLEPEERGROUPAMTRDMDPB & Space(1) & "NUMERIC (9,2), "
            SQL &= TEMPTABLEPEERGROUPAMTRDMDNC & Space(1) & "NUMERIC (9,2))"

            Return SQL
        Catch ex As Exception
            'If the create temp table routine fails the error is thrown
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Runs one query that yields, for each peer group, a summary row followed by that group's
    ''' vendor rows. It walks the rows in order, remembers the current group's averages, and inserts
    ''' the group row plus each vendor that exceeds the limit. Returns True once any row was read.
    ''' Returns False when the query is empty or the preconditions fail, because the function's
    ''' default value is False.
    ''' </summary>
    Private Function InsertRecords() As Boolean
        'Inserts the records into the temp table used to create the report

        Try
            ' Nothing is queried unless both the scratch table name and the year-month are set.
            If Len(mTempTable) > 0 And SelectedYearMonth <> String.Empty Then
                Dim mVendorTotalDataSet As System.Data.DataSet
                Dim mVendorTotalDataRow As DataRow
                Dim SQL As String
                Dim n As Integer
                Dim VendorGroupID As Integer
                ' Hold the current peer group's averages between loop passes. Each '2' row sets
                ' them, and the '1' rows that follow read them.
                Dim GroupAvgIF, GroupAvgPB, GroupAvgNC As Single

                'Build the SQL Statement
                SQL = "SELECT '1' AS ROWTYPE," & ControlChars.CrLf
                SQL &= "       P.PEERGROUP AS PEERGROUPID," & ControlChars.CrLf
                SQL &= "       P.DESCRIPTION AS PEERGROUPDESC," & ControlChars.CrLf
                SQL &= "       V.VendorID," & ControlChars.CrLf
                SQL &= "       V.TradeName," & ControlChars.CrLf
                SQL &= "       V.PhysicalAddress1," & ControlChars.CrLf
                SQL &= "       V.PhysicalAddress2," & ControlChars.CrLf
                SQL &= "       V.PhysicalCity," & ControlChars.CrLf
                SQL &= "       V.PHYSICALSTATECD," & ControlChars.CrLf
                SQL &= "       V.PHYSICALZIPCODE," & ControlChars.CrLf
                ' An average is the category's paid total divided by its instrument count, rounded
                ' to two places. It is 0 when the count is 0, which avoids dividing by zero.
                ' Example: 4 instruments paying 90.00 in total give 22.50.
                SQL &= "       SUM (CASE WHEN VTOT.VENDORFIRDMDIF > 0 THEN ROUND((VTOT.VENDORAMTRDMDIF / VTOT.VENDORFIRDMDIF),2) ELSE 0 END) AS VENDORAVGIF," & ControlChars.CrLf
                SQL &= "       SUM (CASE WHEN VTOT.VENDORFIRDMDPB > 0 THEN ROUND((VTOT.VENDORAMTRDMDPB / VTOT.VENDORFIRDMDPB),2) ELSE 0 END) AS VENDORAVGPB," & ControlChars.CrLf
                SQL &= "       SUM (CASE WHEN VTOT.VENDORFIRDMDNC > 0 THEN ROUND((VTOT.VENDORAMTRDMDNC / VTOT.VENDORFIRDMDNC),2) ELSE 0 END) AS VENDORAVGNC," & ControlChars.CrLf
                SQL &= "       0 AS GROUPAVGIF," & ControlChars.CrLf
                SQL &= "       0 AS GROUPAVGPB," & ControlChars.CrLf
                SQL &= "       0 AS GROUPAVGNC," & ControlChars.CrLf
                SQL &= "       0 AS PEERGROUPFIRDMDIF," & ControlChars.CrLf
                SQL &= "       0 AS PEERGROUPFIRDMDPB," & ControlChars.CrLf
                SQL &= "       0 AS PEERGROUPFIRDMDNC," & ControlChars.CrLf
                SQL &= "       0 AS PEERGROUPAMTRDMDIF," & ControlChars.CrLf
                SQL &= "       0 AS PEERGROUPAMTRDMDPB," & ControlChars.CrLf
                SQL &= "       0 AS PEERGROUPAMTRDMDNC" & ControlChars.CrLf
                SQL &= "  FROM " & ControlChars.CrLf
                SQL &= "       v_Vendor  V," & ControlChars.CrLf
                SQL &= "       PEERGROUP P," & ControlChars.CrLf
                SQL &= "       (SELECT FI.VendorID," & ControlChars.CrLf
                SQL &= "               FI.PeerGroup," & ControlChars.CrLf
                SQL &= "               SUM(CASE WHEN (FIS.WICSTATUS IN ('I', 'F')) THEN 1 ELSE 0 END) AS VENDORFIRDMDIF," & ControlChars.CrLf
                SQL &= "               SUM(CASE WHEN (FIS.WICSTATUS IN ('I', 'F')) THEN FI.PaidAmt ELSE 0 END) AS VENDORAMTRDMDIF," & ControlChars.CrLf
                SQL &= "               SUM(CASE WHEN (FIS.WICSTATUS IN ('P', 'B')) THEN 1 ELSE 0 END) AS VENDORFIRDMDPB," & ControlChars.CrLf
                SQL &= "               SUM(CASE WHEN (FIS.WICSTATUS IN ('P', 'B')) THEN FI.PaidAmt ELSE 0 END) AS VENDORAMTRDMDPB," & ControlChars.CrLf
                SQL &= "               SUM(CASE WHEN (FIS.WICSTATUS IN ('N', 'C')) THEN 1 ELSE 0 END) AS VENDORFIRDMDNC," & ControlChars.CrLf
                SQL &= "               SUM(CASE WHEN (FIS.WICSTATUS IN ('N', 'C')) THEN FI.PaidAmt ELSE 0 END) AS VENDORAMTRDMDNC" & ControlChars.CrLf
                SQL &= "          FROM FOODINSTRUMENTSET FIS," & ControlChars.CrLf
                SQL &= "               FoodInstrument FI" & ControlChars.CrLf
                ' Casting PaidDate to DATE drops the time of day, so a payment late on the
                ' month-end day still falls inside BETWEEN. Both dates are inlined as text in
                ' StandardDateFormat.
                SQL &= "         WHERE CAST(FI.PaidDate AS DATE) BETWEEN '" & Format(mMonthStartDate, StandardDateFormat) & "' AND '" & Format(mMonthEndDate, StandardDateFormat) & "'" & ControlChars.CrLf
                SQL &= "           AND FI.PaidAmt IS NOT NULL" & ControlChars.CrLf
                SQL &= "           AND FI.FoodInstrumentSetID = FIS.FoodInstrumentSetID" & ControlChars.CrLf
                ' Keeps only instrument types that have at least one distribution item whose
                ' BaseFoodCategoryID is not 'L'.
                SQL &= "           AND FI.FoodInstrumentType in ( select FoodInstrumentType from FoodInstrumentTypeItem WHERE FoodInstrumentTypeItem.DISTRIBUTIONITEMID in (select DISTRIBUTIONITEMID From FoodDistributionItem Where BaseFoodCategoryID <> 'L') ) " & ControlChars.CrLf
                SQL &= "      GROUP BY " & ControlChars.CrLf
                SQL &= "             FI.PeerGroup," & ControlChars.CrLf
                SQL &= "               FI.VendorID) VTOT" & ControlChars.CrLf
                ' The inner joins drop any VTOT row whose vendor or peer group has no match in
                ' v_Vendor or PEERGROUP.
                SQL &= " WHERE P.PEERGROUP = VTOT.PEERGROUP" & ControlChars.CrLf
                SQL &= "   AND V.VendorID = VTOT.VENDORID" & ControlChars.CrLf
                SQL &= "GROUP BY " & ControlChars.CrLf
                SQL &= "        P.PEERGROUP," & ControlChars.CrLf
                SQL &= "         P.DESCRIPTION," & ControlChars.CrLf
                SQL &= "         V.VendorID," & ControlChars.CrLf
                SQL &= "         V.TradeName," & ControlChars.CrLf
                SQL &= "         V.PhysicalAddress1," & ControlChars.CrLf
                SQL &= "         V.PhysicalAddress2," & ControlChars.CrLf
                SQL &= "         V.PhysicalCity," & ControlChars.CrLf
                SQL &= "         V.PHYSICALSTATECD," & ControlChars.CrLf
                SQL &= "         V.PHYSICALZIPCODE" & ControlChars.CrLf
                SQL &= "UNION All" & ControlChars.CrLf
                ' Second branch: one '2' row per peer group with the group averages and the raw
                ' counts and amounts. GTOT uses the same date, amount and type filters as VTOT, so
                ' every group that has vendor rows also has a summary row.
                SQL &= "SELECT '2' AS ROWTYPE," & ControlChars.CrLf
                SQL &= "       P.PEERGROUP AS PEERGROUPID," & ControlChars.CrLf
                SQL &= "       P.DESCRIPTION AS PEERGROUPDESC," & ControlChars.CrLf
                ' These NULLs stand in for the vendor columns so that both branches of the UNION
                ' have the same column count.
                SQL &= "       NULL," & ControlChars.CrLf
                SQL &= "       NULL," & ControlChars.CrLf
                SQL &= "       NULL," & ControlChars.CrLf
                SQL &= "       NULL," & ControlChars.CrLf
                SQL &= "       NULL," & ControlChars.CrLf
                SQL &= "       NULL," & ControlChars.CrLf
                SQL &= "       NULL," & ControlChars.CrLf
                SQL &= "       0 AS VENDORAVGIF," & ControlChars.CrLf
                SQL &= "       0 AS VENDORAVGPB," & ControlChars.CrLf
                SQL &= "       0 AS VENDORAVGNC," & ControlChars.CrLf
                SQL &= "       SUM (CASE WHEN GTOT.GROUPFIRDMDIF > 0 THEN ROUND((GTOT.GROUPAMTRDMDIF / GTOT.GROUPFIRDMDIF),2) ELSE 0 END) AS GROUPAVGIF," & ControlChars.CrLf
                SQL &= "       SUM (CASE WHEN GTOT.GROUPFIRDMDPB > 0 THEN ROUND((GTOT.GROUPAMTRDMDPB / GTOT.GROUPFIRDMDPB),2) ELSE 0 END) AS GROUPAVGPB," & ControlChars.CrLf
                SQL &= "       SUM (CASE WHEN GTOT.GROUPFIRDMDNC > 0 THEN ROUND((GTOT.GROUPAMTRDMDNC / GTOT.GROUPFIRDMDNC),2) ELSE 0 END) AS GROUPAVGNC," & ControlChars.CrLf
                ' The raw group counts and paid totals are copied through unchanged and stored on
                ' the '2' row.
                SQL &= "       GTOT.GROUPFIRDMDIF AS PEERGROUPFIRDMDIF," & ControlChars.CrLf
                SQL &= "       GTOT.GROUPFIRDMDPB AS PEERGROUPFIRDMDPB," & ControlChars.CrLf
                SQL &= "       GTOT.GROUPFIRDMDNC AS PEERGROUPFIRDMDNC," & ControlChars.CrLf
                SQL &= "       GTOT.GROUPAMTRDMDIF AS PEERGROUPAMTRDMDIF," & ControlChars.CrLf
                SQL &= "       GTOT.GROUPAMTRDMDPB AS PEERGROUPAMTRDMDPB," & ControlChars.CrLf
                SQL &= "       GTOT.GROUPAMTRDMDNC AS PEERGROUPAMTRDMDNC" & ControlChars.CrLf
                SQL &= "  FROM " & ControlChars.CrLf
                SQL &= "       PEERGROUP P," & ControlChars.CrLf
                SQL &= "       (SELECT " & ControlChars.CrLf
                SQL &= "               FI.PeerGroup," & ControlChars.CrLf
                SQL &= "               SUM(CASE WHEN FIS.WICSTATUS IN ('I', 'F') THEN 1 ELSE 0 END) AS GROUPFIRDMDIF," & ControlChars.CrLf
                SQL &= "               SUM(CASE WHEN FIS.WICSTATUS IN ('I', 'F') THEN FI.PaidAmt ELSE 0 END) AS GROUPAMTRDMDIF," & ControlChars.CrLf
                SQL &= "               SUM(CASE WHEN FIS.WICSTATUS IN ('P', 'B') THEN 1 ELSE 0 END) AS GROUPFIRDMDPB," & ControlChars.CrLf
                SQL &= "               SUM(CASE WHEN FIS.WICSTATUS IN ('P', 'B') THEN FI.PaidAmt ELSE 0 END) AS GROUPAMTRDMDPB," & ControlChars.CrLf
                SQL &= "               SUM(CASE WHEN FIS.WICSTATUS IN ('N', 'C') THEN 1 ELSE 0 END) AS GROUPFIRDMDNC," & ControlChars.CrLf
                SQL &= "               SUM(CASE WHEN FIS.WICSTATUS IN ('N', 'C') THEN FI.PaidAmt ELSE 0 END ) AS GROUPAMTRDMDNC" & ControlChars.CrLf
                SQL &= "          FROM FoodInstrument FI," & ControlChars.CrLf
                SQL &= "               FOODINSTRUMENTSET FIS" & ControlChars.CrLf
                SQL &= "         WHERE CAST(FI.PaidDate AS DATE) BETWEEN '" & Format(mMonthStartDate, StandardDateFormat) & "' AND '" & Format(mMonthEndDate, StandardDateFormat) & "'" & ControlChars.CrLf
                SQL &= "           AND FI.PaidAmt IS NOT NULL" & ControlChars.CrLf
                SQL &= "           AND FI.FoodInstrumentType in ( select FoodInstrumentType from FoodInstrumentTypeItem WHERE FoodInstrumentTypeItem.DISTRIBUTIONITEMID in (select DISTRIBUTIONITEMID From FoodDistributionItem Where BaseFoodCategoryID <> 'L') ) " & ControlChars.CrLf
                SQL &= "           AND FI.FoodInstrumentSetID = FIS.FoodInstrumentSetID" & ControlChars.CrLf
                SQL &= "      GROUP BY " & ControlChars.CrLf
                SQL &= "              FI.PeerGroup) GTOT" & ControlChars.CrLf
                SQL &= " WHERE P.PEERGROUP = GTOT.PEERGROUP" & ControlChars.CrLf
                SQL &= "GROUP BY " & ControlChars.CrLf
                SQL &= "         P.PEERGROUP," & ControlChars.CrLf
                SQL &= "         P.DESCRIPTION," & ControlChars.CrLf
                SQL &= "         GTOT.GROUPFIRDMDIF," & ControlChars.CrLf
                SQL &= "         GTOT.GROUPFIRDMDPB," & ControlChars.CrLf
                SQL &= "         GTOT.GROUPFIRDMDNC," & ControlChars.CrLf
                SQL &= "         GTOT.GROUPAMTRDMDIF," & ControlChars.CrLf
                SQL &= "         GTOT.GROUPAMTRDMDPB," & ControlChars.CrLf
                SQL &= "         GTOT.GROUPAMTRDMDNC" & ControlChars.CrLf
                ' ROWTYPE Desc puts the '2' row ahead of the '1' rows in each peer group. The loop
                ' below depends on this, so the group averages are loaded before that group's
                ' vendors are compared.
                SQL &= "ORDER BY " & ControlChars.CrLf
                SQL &= "         P.PEERGROUP" & ControlChars.CrLf
                SQL &= "         , ROWTYPE Desc"

                'Get the dataset
                mVendorTotalDataSet = DBHelper.ExecuteDataSet(SQL)

                ' An empty result leaves the scratch table empty and returns False.
                If mVendorTotalDataSet.Tables(0).Rows.Count > 0 Then
                    'Process the dataset
                    For n = 0 To mVendorTotalDataSet.Tables(0).Rows.Count - 1

                        ' Set on every pass, so any row makes the result True, whether or not a
                        ' vendor qualifies.
                        InsertRecords = True
                        mVendorTotalDataRow = mVendorTotalDataSet.Tables(0).Rows(n)

                        ' A '2' row loads the group averages for the rows that follow it. It is
                        ' always inserted, so each peer group gets a summary line in the report.
                        If mVendorTotalDataRow("ROWTYPE") = "2" Then

                            GroupAvgIF = CType(mVendorTotalDataRow("GROUPAVGIF"), Single)
                            GroupAvgPB = CType(mVendorTotalDataRow("GROUPAVGPB"), Single)
                            GroupAvgNC = CType(mVendorTotalDataRow("GROUPAVGNC"), Single)
                            VendorGroupID = Insert_VendorGroupAvg_Data(mVendorTotalDataSet.Tables(0).Rows(n), GroupAvgIF, GroupAvgPB, GroupAvgNC)

                        ElseIf mVendorTotalDataRow("VENDORAVGIF") > Math.Round(GroupAvgIF * 1.1, 2, MidpointRounding.AwayFromZero) _
                            Or mVendorTotalDataRow("VENDORAVGPB") > Math.Round(GroupAvgPB * 1.1, 2, MidpointRounding.AwayFromZero) _
                            Or mVendorTotalDataRow("VENDORAVGNC") > Math.Round(GroupAvgNC * 1.1, 2, MidpointRounding.AwayFromZero) Then

                            VendorGroupID = Insert_VendorGroupAvg_Data(mVendorTotalDataSet.Tables(0).Rows(n), GroupAvgIF, GroupAvgPB, GroupAvgNC)

                        End If
                    Next n
                Else
                    'False is returned if there is no vendor data available for the report
                    InsertRecords = False
                End If
            End If
        Catch
            Throw
        Finally
            ' The shared connection is closed only when DBHelper reports no transaction in
            ' progress, which leaves a caller's transaction on its connection.
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function


    ''' <summary>
    ''' Sets Over10Percent to 'Y' on VendorHighRisk rows for the selected year-month whose vendor
    ''' has a '1' row in the scratch table, that is, a vendor that passed the 110% test in
    ''' InsertRecords. It does not reset the flag for other vendors. It must run after InsertRecords
    ''' and before the scratch table is dropped.
    ''' </summary>
    Private Sub UpdateVendorHighRisk()
        Try
            Dim SQL As String

            SQL = "UPDATE " & DBQualifier & "VendorHighRisk" & ControlChars.CrLf
            SQL &= "SET    Over10Percent = 'Y'" & ControlChars.CrLf
            SQL &= "WHERE  EXISTS(SELECT 1" & ControlChars.CrLf
            ' VendorHighRisk is left unaliased inside EXISTS, so it refers to the row being
            ' updated.
            SQL &= "              FROM   " & DBQualifier & mTempTable & " T" & ControlChars.CrLf
            SQL &= "              WHERE  T.RowType = '1'" & ControlChars.CrLf
            SQL &= "              AND    T.VendorID = VendorHighRisk.VendorID" & ControlChars.CrLf
            ' The year-month is compared as text, with any single quotes doubled so the literal
            ' stays well formed.
            SQL &= "              AND    VendorHighRisk.HighRiskMonth = '" & Replace(SelectedYearMonth, "'", "''") & "')" & ControlChars.CrLf

            DBHelper.ExecuteNonQuery(SQL)

        Catch
            Throw
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Builds the three parameters the report reads: the heading, the year-month as FiscalPeriod,
    ''' and the user name.
    ''' </summary>
    Private Function CreateReportParameters() As WIC.Reporting.ReportParameter()
        'Pass the report Parameters to the CR Report
        Dim ReportParameters() As WIC.Reporting.ReportParameter
        Dim NewReportParameter As New WIC.Reporting.ReportParameter

        ' A three-element array. Every slot is filled below, so none is left Nothing.
        ReportParameters = CType(Array.CreateInstance(NewReportParameter.GetType, 3), WIC.Reporting.ReportParameter())

        'Report Heading
        ReportParameters(0) = New WIC.Reporting.ReportParameter
        ReportParameters(0).Name = "RPTHEADING"
        ' GetReportData assigns ReportHeading just before it calls this method.
        ReportParameters(0).Value = mReportHeading

        'Selected YearMonth
        ReportParameters(1) = New WIC.Reporting.ReportParameter
        ReportParameters(1).Name = "FiscalPeriod"
        ReportParameters(1).Value = mSelectedYearMonth

        'Username
        ReportParameters(2) = New WIC.Reporting.ReportParameter
        ReportParameters(2).Name = "USERNAME"

        ' A run without a staff member, as in the batch cycle, gets 'Batch User'. The field keeps
        ' that value for later calls on this instance.
        If mStaffMember Is Nothing Then
            mStaffMember = "Batch User"
        End If
        ReportParameters(2).Value = mStaffMember

        Return ReportParameters

    End Function

    ''' <summary>
    ''' Reads the scratch table back in peer group and vendor order. It copies the rows into a new
    ''' DataTable with fixed column types and lengths, under the table name shown below.
    ''' </summary>
    Private Function GetDataset() As System.Data.DataSet
        Try
            ' The '2' row has a NULL VendorID, so where it lands within its peer group depends on
            ' how the database orders NULLs.
            Dim ds As DataSet = DBHelper.ExecuteDataSet("select * from " & DBQualifier & mTempTable & " order by PeerGroup,Vendorid asc")
            ds.Tables(0).TableName = "VENDORAVGMORE10PCTABOVEGRPAVG"

            Dim dsReportData As New DataSet
            Dim dtVendorAvgMore10pctAboveGrp As New DataTable

            ' Both tables get this name, but only the new one is returned.
            dtVendorAvgMore10pctAboveGrp.TableName = "VENDORAVGMORE10PCTABOVEGRPAVG"

            Dim dcReportDataColumn As DataColumn


            ' The copy below looks up each value by column name, so every name declared here must
            ' exist in the scratch table.
            dcReportDataColumn = New DataColumn
            dcReportDataColumn.ColumnName = "ROWTYPE"
            dcReportDataColumn.DataType = Type.GetType("System.String")
            ' MaxLength makes the copy throw if a stored value is longer. The limits match the
            ' VARCHAR widths in BuildTempTable.
            dcReportDataColumn.MaxLength = 1
            dtVendorAvgMore10pctAboveGrp.Columns.Add(dcReportDataColumn)


            dcReportDataColumn = New DataColumn
            dcReportDataColumn.ColumnName = "PEERGROUP"
            dcReportDataColumn.DataType = Type.GetType("System.String")
            dcReportDataColumn.MaxLength = 2
            dtVendorAvgMore10pctAboveGrp.Columns.Add(dcReportDataColumn)

            dcReportDataColumn = New DataColumn
            dcReportDataColumn.ColumnName = "PEERGROUPDESC"
            dcReportDataColumn.DataType = Type.GetType("System.String")
            dcReportDataColumn.MaxLength = 50
            dtVendorAvgMore10pctAboveGrp.Columns.Add(dcReportDataColumn)

            dcReportDataColumn = New DataColumn
            dcReportDataColumn.ColumnName = "VENDORID"
            dcReportDataColumn.DataType = Type.GetType("System.String")
            dcReportDataColumn.MaxLength = 6
            dtVendorAvgMore10pctAboveGrp.Columns.Add(dcReportDataColumn)

            dcReportDataColumn = New DataColumn
            dcReportDataColumn.ColumnName = "TRADENAME"
            dcReportDataColumn.DataType = Type.GetType("System.String")
            dcReportDataColumn.MaxLength = 50
            dtVendorAvgMore10pctAboveGrp.Columns.Add(dcReportDataColumn)

            dcReportDataColumn = New DataColumn
            dcReportDataColumn.ColumnName = "PHYSICALADDRESS1"
            dcReportDataColumn.DataType = Type.GetType("System.String")
            dcReportDataColumn.MaxLength = 50
            dtVendorAvgMore10pctAboveGrp.Columns.Add(dcReportDataColumn)

            dcReportDataColumn = New DataColumn
            dcReportDataColumn.ColumnName = "PHYSICALADDRESS2"
            dcReportDataColumn.DataType = Type.GetType("System.String")
            dcReportDataColumn.MaxLength = 50
            dtVendorAvgMore10pctAboveGrp.Columns.Add(dcReportDataColumn)

            dcReportDataColumn = New DataColumn
            dcReportDataColumn.ColumnName = "PHYSICALCITY"
            dcReportDataColumn.DataType = Type.GetType("System.String")
            dcReportDataColumn.MaxLength = 30
            dtVendorAvgMore10pctAboveGrp.Columns.Add(dcReportDataColumn)

            dcReportDataColumn = New DataColumn
            dcReportDataColumn.ColumnName = "PHYSICALSTATE"
            dcReportDataColumn.DataType = Type.GetType("System.String")
            dcReportDataColumn.MaxLength = 2
            dtVendorAvgMore10pctAboveGrp.Columns.Add(dcReportDataColumn)

            dcReportDataColumn = New DataColumn
            dcReportDataColumn.ColumnName = "PHYSICALZIP"
            dcReportDataColumn.DataType = Type.GetType("System.String")
            dcReportDataColumn.MaxLength = 9
            dtVendorAvgMore10pctAboveGrp.Columns.Add(dcReportDataColumn)

            ' The numeric columns are typed Double, whatever NUMERIC precision the scratch table
            ' used.
            dcReportDataColumn = New DataColumn
            dcReportDataColumn.ColumnName = "VENDORAVGIF"
            dcReportDataColumn.DataType = Type.GetType("System.Double")
            dtVendorAvgMore10pctAboveGrp.Columns.Add(dcReportDataColumn)

            dcReportDataColumn = New DataColumn
            dcReportDataColumn.ColumnName = "VENDORAVGPB"
            dcReportDataColumn.DataType = Type.GetType("System.Double")
            dtVendorAvgMore10pctAboveGrp.Columns.Add(dcReportDataColumn)

            dcReportDataColumn = New DataColumn
            dcReportDataColumn.ColumnName = "VENDORAVGNC"
            dcReportDataColumn.DataType = Type.GetType("System.Double")
            dtVendorAvgMore10pctAboveGrp.Columns.Add(dcReportDataColumn)

            dcReportDataColumn = New DataColumn
            dcReportDataColumn.ColumnName = "GROUPAVGIF"
            dcReportDataColumn.DataType = Type.GetType("System.Double")
            dtVendorAvgMore10pctAboveGrp.Columns.Add(dcReportDataColumn)

            dcReportDataColumn = New DataColumn
            dcReportDataColumn.ColumnName = "GROUPAVGPB"
            dcReportDataColumn.DataType = Type.GetType("System.Double")
            dtVendorAvgMore10pctAboveGrp.Columns.Add(dcReportDataColumn)

            dcReportDataColumn = New DataColumn
            dcReportDataColumn.ColumnName = "GROUPAVGNC"
            dcReportDataColumn.DataType = Type.GetType("System.Double")
            dtVendorAvgMore10pctAboveGrp.Columns.Add(dcReportDataColumn)

            dcReportDataColumn = New DataColumn
            dcReportDataColumn.ColumnName = "PEERGROUPFIRDMDIF"
            dcReportDataColumn.DataType = Type.GetType("System.Double")
            dtVendorAvgMore10pctAboveGrp.Columns.Add(dcReportDataColumn)

            dcReportDataColumn = New DataColumn
            dcReportDataColumn.ColumnName = "PEERGROUPFIRDMDPB"
            dcReportDataColumn.DataType = Type.GetType("System.Double")
            dtVendorAvgMore10pctAboveGrp.Columns.Add(dcReportDataColumn)

            dcReportDataColumn = New DataColumn
            dcReportDataColumn.ColumnName = "PEERGROUPFIRDMDNC"
            dcReportDataColumn.DataType = Type.GetType("System.Double")
            dtVendorAvgMore10pctAboveGrp.Columns.Add(dcReportDataColumn)

            dcReportDataColumn = New DataColumn
            dcReportDataColumn.ColumnName = "PEERGROUPAMTRDMDIF"
            dcReportDataColumn.DataType = Type.GetType("System.Double")
            dtVendorAvgMore10pctAboveGrp.Columns.Add(dcReportDataColumn)

            dcReportDataColumn = New DataColumn
            dcReportDataColumn.ColumnName = "PEERGROUPAMTRDMDPB"
            dcReportDataColumn.DataType = Type.GetType("System.Double")
            dtVendorAvgMore10pctAboveGrp.Columns.Add(dcReportDataColumn)

            dcReportDataColumn = New DataColumn
            dcReportDataColumn.ColumnName = "PEERGROUPAMTRDMDNC"
            dcReportDataColumn.DataType = Type.GetType("System.Double")
            dtVendorAvgMore10pctAboveGrp.Columns.Add(dcReportDataColumn)

            Dim rowData As DataRow
            Dim drReportDataRow As DataRow
            Dim j As Integer
            For Each rowData In ds.Tables(0).Rows
                drReportDataRow = dtVendorAvgMore10pctAboveGrp.NewRow
                ' The loop bound comes from the source table but indexes the new table's columns,
                ' so both must have the same column count, 22 here. DataRow lookup by name falls
                ' back to case-insensitive matching, so the database's column name case does not
                ' have to match.
                For j = 0 To ds.Tables(0).Columns.Count - 1
                    drReportDataRow(dtVendorAvgMore10pctAboveGrp.Columns(j).ColumnName) = rowData(dtVendorAvgMore10pctAboveGrp.Columns(j).ColumnName)
                Next j
                dtVendorAvgMore10pctAboveGrp.Rows.Add(drReportDataRow)
            Next rowData
            dsReportData.Tables.Add(dtVendorAvgMore10pctAboveGrp)
            Return dsReportData
        Catch
            Throw
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' Inserts one scratch row built from a query row. Text values go through IsItNull and
    ''' SQL_Format, and numbers go through Convert_DB_Field_Number. The group averages come from the
    ''' parameters rather than the row, so a vendor row, whose own group columns are 0 in the query,
    ''' is stored with its peer group's averages beside its own.
    ''' </summary>
    Private Function Insert_VendorGroupAvg_Data(ByVal datarow As DataRow, ByVal GroupAvgIF As Single, ByVal GroupAvgPB As Single, ByVal GroupAvgNC As Single) As Integer
        'Insert the vendor group data into the temp table
        Try
            Dim SQL As String

            With datarow

                SQL = "INSERT INTO " & DBQualifier & mTempTable & " ("
                SQL &= "RowType, "
                SQL &= "PeerGroup, "
                SQL &= "PeerGroupDesc, "
                SQL &= "VendorID, "
                SQL &= "TradeName, "
                SQL &= "PhysicalAddress1, "
                SQL &= "PhysicalAddress2, "
                SQL &= "PhysicalCity, "
                SQL &= "PhysicalState, "
                SQL &= "PhysicalZip, "
                SQL &= "VendorAvgIF, "
                SQL &= "VendorAvgPB, "
                SQL &= "VendorAvgNC, "
                SQL &= "GroupAvgIF, "
                SQL &= "GroupAvgPB, "
                SQL &= "GroupAvgNC, "
                SQL &= "PeerGroupFIRdmdIF, "
                SQL &= "PeerGroupFIRdmdPB, "
                SQL &= "PeerGroupFIRdmdNC, "
                SQL &= "PeerGroupAMTRdmdIF, "
                SQL &= "PeerGroupAMTRdmdPB, "
                SQL &= "PeerGroupAMTRdmdNC) "

                SQL &= "VALUES ("
                ' Every Item name, constants included, must name a column of the query result. For
                ' example, PeerGroupID is the alias the query gives to P.PEERGROUP.
                SQL &= SQL_Format(IsItNull(.Item(TEMPTABLEROWTYPE)), 1) & ", "
                SQL &= SQL_Format(IsItNull(.Item("PeerGroupID")), 1) & ", "
                SQL &= SQL_Format(IsItNull(.Item(TEMPTABLEPEERGROUPDESC)), 1) & ", "
                SQL &= SQL_Format(IsItNull(.Item("VendorID")), 1) & ", "
                SQL &= SQL_Format(IsItNull(.Item(TableVendorTradeName)), 1) & ", "
                SQL &= SQL_Format(IsItNull(.Item(TableVendorPhysicalAddress1)), 1) & ", "
                SQL &= SQL_Format(IsItNull(.Item(TableVendorPhysicalAddress2)), 1) & ", "
                SQL &= SQL_Format(IsItNull(.Item(TableVendorPhysicalCity)), 1) & ", "
                SQL &= SQL_Format(IsItNull(.Item(TableVendorPhysicalState)), 1) & ", "
                SQL &= SQL_Format(IsItNull(.Item(TableVendorPhysicalZip)), 1) & ", "
                SQL &= Convert_DB_Field_Number(.Item(TEMPTABLEVENDORAVGIF), 3) & ", "
                SQL &= Convert_DB_Field_Number(.Item(TEMPTABLEVENDORAVGPB), 3) & ", "
                SQL &= Convert_DB_Field_Number(.Item(TEMPTABLEVENDORAVGNC), 3) & ", "
                SQL &= Convert_DB_Field_Number(GroupAvgIF, 3) & ", "
                SQL &= Convert_DB_Field_Number(GroupAvgPB, 3) & ", "
                SQL &= Convert_DB_Field_Number(GroupAvgNC, 3) & ", "
                SQL &= Convert_DB_Field_Number(.Item(TEMPTABLEPEERGROUPFIRDMDIF), 3) & ", "
                SQL &= Convert_DB_Field_Number(.Item(TEMPTABLEPEERGROUPFIRDMDPB), 3) & ", "
                SQL &= Convert_DB_Field_Number(.Item(TEMPTABLEPEERGROUPFIRDMDNC), 3) & ", "
                SQL &= Convert_DB_Field_Number(.Item("PeerGroupAmtRdmdIF"), 5) & ", "
                SQL &= Convert_DB_Field_Number(.Item("PeerGroupAmtRdmdPB"), 5) & ", "
                SQL &= Convert_DB_Field_Number(.Item("PeerGroupAmtRdmdNC"), 5) & ") "

            End With

            Return DBHelper.ExecuteNonQuery(SQL)

        Catch
            Throw
        Finally
            ' Closes the shared connection after each insert unless DBHelper reports an open
            ' transaction.
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function


End Class
