' Builds SQL text for the cost containment certification report and runs each statement through
' one shared GetData helper, which fills and returns a DataSet. Every public Get method pairs one
' private Build method with GetData, and the dated queries embed beginDate and endDate as
' short-date string literals. The vendor profile and peer group queries choose their vendor set by
' month. When endDate falls in the current month they read the vendor's current status and
' enrollment flags; otherwise they rebuild eligibility as of endDate from contract dates and
' events. GetData then closes the shared DBHelper connection unless a transaction is active.
Imports System.Data.SqlClient

Public Class CostContainmentCertificationDataManager
    Inherits Common.BusinessManagerBase

    ''' <summary>
    ''' Rows are grouped by the above-50-percent flag, store type and vendor type, so one flag value
    ''' can span several rows and the caller must sum them for totals.
    ''' </summary>
    Public Function GetProfileOfVendorsData(ByVal beginDate As DateTime, ByVal endDate As DateTime) As DataSet
        Return GetData(BuildProfileOfVendorsSelectSql(beginDate, endDate))
    End Function

    Public Function GetPeerGroupStructureData(ByVal beginDate As DateTime, ByVal endDate As DateTime) As DataSet
        Return GetData(BuildPeerGroupStructureSelectSql(beginDate, endDate))
    End Function

    ''' <summary>
    ''' Returns the mean and standard deviation of paid amounts for each type, peer group and flag,
    ''' limited to pairs that above-50-percent vendors redeemed.
    ''' </summary>
    Public Function GetAvgPaymenttoVendorData(ByVal beginDate As DateTime, ByVal endDate As DateTime) As DataSet
        Return GetData(BuildAveragePaymentSql(beginDate, endDate))
    End Function

    ''' <summary>
    ''' Takes no dates, so the item description list is the same for any reporting period.
    ''' </summary>
    Public Function GetFoodInstrumentTypeItemDescriptionData() As DataSet
        Return GetData(BuildFoodInstrumentTypeItemDescriptionSelectSql())
    End Function

    ''' <summary>
    ''' Returns the report source and output folders together with the template name kept in
    ''' STATEMENT.
    ''' </summary>
    Public Function GetPathData() As DataSet
        Return GetData(BuildPathSelectSql())
    End Function

    Private Function BuildProfileOfVendorsSelectSql(ByVal beginDate As DateTime, ByVal endDate As DateTime) As String
        Dim sql As String = String.Empty

        ' Both sides are moved back to day 1 of their month, so the test is true when endDate lies
        ' in the current month: with endDate on day 17, AddDays(-16) gives day 1. Time of day is
        ' kept and Today has none, so an endDate that carries a time never matches and falls to
        ' the historical query.
        If endDate.AddDays(-(endDate.Day - 1)) = Today.AddDays(-(Today.Day - 1)) Then
            ' This is the current-month branch. Vendors are picked by CURRENTSTATUS '3' or '7' and
            ' CURRENTLYENROLLED 'Y', while redemptions still come from beginDate to endDate. Paid
            ' amounts are summed per vendor in the FI subquery before the left join, so each
            ' vendor adds 1 to a count column once, and ISNULL makes a vendor with no payments add
            ' 0. A vendor without a matching STORETYPE row has a NULL VENDORTYPE, so it counts in
            ' Above50PercentVendorCount but in none of the pharmacy or non-pharmacy splits.
            sql = "SELECT " & _
                  "V.ABOVE50PCT, " & _
                  "SUM(CASE WHEN V.ABOVE50PCT = 'N' THEN 1 " & _
                  "ELSE 0 END) AS RegularVendorCount, " & _
                  "SUM(CASE WHEN  V.ABOVE50PCT = 'N' THEN ISNULL(FI.VENDORREDEMPTIONS,0) " & _
                  "ELSE 0 END) AS RegularVendorRedemptions, " & _
                  "SUM(CASE WHEN V.ABOVE50PCT = 'Y' THEN 1 " & _
                  "ELSE 0 END) AS Above50PercentVendorCount, " & _
                  "SUM(CASE WHEN V.ABOVE50PCT = 'Y' AND " & _
                  " V.VENDORTYPE <> 'P' THEN 1 " & _
                  "ELSE 0 END) AS Above50PercentNonPharmacyVendorCount, " & _
                  "SUM(CASE WHEN V.ABOVE50PCT = 'Y' AND " & _
                  " V.VENDORTYPE = 'W' THEN 1 " & _
                  "ELSE 0 END) AS Above50PercentWicNonPharmacyVendorCount, " & _
                  "SUM(CASE WHEN V.ABOVE50PCT = 'Y' AND " & _
                  " V.VENDORTYPE <> 'P' AND " & _
                  " V.VENDORTYPE <> 'W' THEN 1 " & _
                  "ELSE 0 END) AS Above50PercentOtherNonPharmacyVendorCount, " & _
                  "SUM(CASE WHEN V.ABOVE50PCT = 'Y' AND " & _
                  " V.VENDORTYPE = 'P' THEN 1 " & _
                  "ELSE 0 END) AS Above50PercentPharmacyVendorCount, " & _
                  "SUM(CASE WHEN V.ABOVE50PCT = 'Y' THEN ISNULL(FI.VENDORREDEMPTIONS,0) " & _
                  "ELSE 0 END) AS Above50PercentVendorRedemptions, " & _
                  "SUM(CASE WHEN V.ABOVE50PCT = 'Y' AND V.VENDORTYPE <> 'P' " & _
                  "THEN ISNULL(FI.VENDORREDEMPTIONS,0) " & _
                  "ELSE 0 END) AS Above50PercentNonPharmacyVendorRedemptions, " & _
                  "SUM(CASE WHEN V.ABOVE50PCT = 'Y' AND V.VENDORTYPE = 'P' " & _
                  "THEN ISNULL(FI.VENDORREDEMPTIONS,0) " & _
                  "ELSE 0 END)  Above50PercentPharmacyVendorRedemptions " & _
                  "FROM (SELECT V.VENDORID, V.STORETYPEID, S.VENDORTYPE, V.[Above50PercentVendor] AS ABOVE50PCT " & _
                  "FROM VENDOR V LEFT OUTER JOIN STORETYPE S on S.STORETYPEID = V.STORETYPEID " & _
                  "WHERE V.CURRENTSTATUS IN ('3', '7') AND V.CURRENTLYENROLLED = 'Y') V LEFT OUTER JOIN " & _
                  "(SELECT FI2.VENDORID, SUM(FI2.PAIDAMT) AS VENDORREDEMPTIONS " & _
                  "FROM FOODINSTRUMENT FI2 " & _
                  "WHERE FI2.PAIDDATE BETWEEN '" & beginDate.ToShortDateString & "' " & _
                  "AND '" & endDate.ToShortDateString & "' " & _
                  "GROUP BY FI2.VENDORID) FI ON FI.VENDORID = V.VENDORID " & _
                  "GROUP BY ABOVE50PCT, " & _
                  "V.STORETYPEID, " & _
                  "V.VENDORTYPE " & _
                  "ORDER BY ABOVE50PCT"
        Else
            ' This historical branch has the same column list. A vendor counts if its contract
            ' began on or before endDate and it has no EVENT or FOLLOWUPACTIVITY row of type 8 or
            ' 25 starting on or before endDate. The vendor set is therefore rebuilt as of endDate
            ' instead of read from current flags. Redemption summing and NULL handling match the
            ' current-month branch.
            sql = "SELECT " & _
                  "V.ABOVE50PCT, " & _
                  "SUM(CASE WHEN V.ABOVE50PCT = 'N' THEN 1 " & _
                  "ELSE 0 END) AS RegularVendorCount, " & _
                  "SUM(CASE WHEN  V.ABOVE50PCT = 'N' THEN ISNULL(FI.VENDORREDEMPTIONS,0) " & _
                  "ELSE 0 END) AS RegularVendorRedemptions, " & _
                  "SUM(CASE WHEN V.ABOVE50PCT = 'Y' THEN 1 " & _
                  "ELSE 0 END) AS Above50PercentVendorCount, " & _
                  "SUM(CASE WHEN V.ABOVE50PCT = 'Y' AND " & _
                  " V.VENDORTYPE <> 'P' THEN 1 " & _
                  "ELSE 0 END) AS Above50PercentNonPharmacyVendorCount, " & _
                  "SUM(CASE WHEN V.ABOVE50PCT = 'Y' AND " & _
                  " V.VENDORTYPE = 'W' THEN 1 " & _
                  "ELSE 0 END) AS Above50PercentWicNonPharmacyVendorCount, " & _
                  "SUM(CASE WHEN V.ABOVE50PCT = 'Y' AND " & _
                  " V.VENDORTYPE <> 'P' AND " & _
                  " V.VENDORTYPE <> 'W' THEN 1 " & _
                  "ELSE 0 END) AS Above50PercentOtherNonPharmacyVendorCount, " & _
                  "SUM(CASE WHEN V.ABOVE50PCT = 'Y' AND " & _
                  " V.VENDORTYPE = 'P' THEN 1 " & _
                  "ELSE 0 END) AS Above50PercentPharmacyVendorCount, " & _
                  "SUM(CASE WHEN V.ABOVE50PCT = 'Y' THEN ISNULL(FI.VENDORREDEMPTIONS,0) " & _
                  "ELSE 0 END) AS Above50PercentVendorRedemptions, " & _
                  "SUM(CASE WHEN V.ABOVE50PCT = 'Y' AND V.VENDORTYPE <> 'P' " & _
                  "THEN ISNULL(FI.VENDORREDEMPTIONS,0) " & _
                  "ELSE 0 END) AS Above50PercentNonPharmacyVendorRedemptions, " & _
                  "SUM(CASE WHEN V.ABOVE50PCT = 'Y' AND V.VENDORTYPE = 'P' " & _
                  "THEN ISNULL(FI.VENDORREDEMPTIONS,0) " & _
                  "ELSE 0 END) AS Above50PercentPharmacyVendorRedemptions " & _
                  "FROM (SELECT V.VENDORID, V.STORETYPEID, S.VENDORTYPE, V.[Above50PercentVendor] AS ABOVE50PCT " & _
                  "FROM VENDOR V LEFT OUTER JOIN STORETYPE S on S.STORETYPEID = V.STORETYPEID " & _
                  "WHERE DATEINITCONTRACT <= '" & endDate.ToShortDateString & "' AND " & _
                  "NOT EXISTS (SELECT 1 " & _
                  "FROM EVENT e " & _
                  "WHERE e.VENDORID = v.VENDORID AND " & _
                  "e.TYPE IN (8, 25) AND " & _
                  "e.STARTDATE <= '" & endDate.ToShortDateString & "') AND " & _
                  "NOT EXISTS (SELECT 1 " & _
                  "FROM FOLLOWUPACTIVITY f " & _
                  "WHERE f.VENDORID = v.VENDORID AND " & _
                  "f.TYPE IN (8, 25) AND " & _
                  "f.STARTDATE <= '" & endDate.ToShortDateString & "')) V LEFT OUTER JOIN " & _
                  "(SELECT FI2.VENDORID, SUM(FI2.PAIDAMT) AS VENDORREDEMPTIONS " & _
                  "FROM FOODINSTRUMENT FI2 " & _
                  "WHERE FI2.PAIDDATE BETWEEN '" & beginDate.ToShortDateString & "' " & _
                  "AND '" & endDate.ToShortDateString & "' " & _
                  "GROUP BY FI2.VENDORID) FI ON FI.VENDORID = V.VENDORID " & _
                  "GROUP BY ABOVE50PCT, " & _
                  "V.STORETYPEID, " & _
                  "V.VENDORTYPE " & _
                  "ORDER BY ABOVE50PCT"
        End If

        Return sql
    End Function

    ''' <summary>
    ''' Starts from PEERGROUP with a left join, so every peer group appears even when it has no
    ''' eligible vendors, and the CASE expressions turn its missing counts into 0.
    ''' </summary>
    Private Function BuildPeerGroupStructureSelectSql(ByVal beginDate As DateTime, ByVal endDate As DateTime) As String
        Dim sql As String = String.Empty

        ' Uses the same current-month test as the vendor profile query, including its time-of-day
        ' behaviour.
        If endDate.AddDays(-(endDate.Day - 1)) = Today.AddDays(-(Today.Day - 1)) Then
            ' Regular vendors here are all vendors whose flag is not 'Y', including NULL or other
            ' values. The profile query counts only 'N' as regular, so a vendor with a NULL flag
            ' adds 1 to RegularVendorCount here but to no count column there.
            sql = "SELECT PG.PEERGROUP AS PeerGroupID, " & _
                  "PG.DESCRIPTION AS Description, " & _
                  "CASE WHEN V.REGULARVENDORS IS NULL THEN 0 " & _
                  "ELSE V.REGULARVENDORS END AS RegularVendorCount, " & _
                  "CASE WHEN V.ABOVE50VENDORS IS NULL THEN 0 " & _
                  "ELSE V.ABOVE50VENDORS END AS Above50PercentVendorCount " & _
                  "FROM PEERGROUP PG LEFT OUTER JOIN " & _
                  "(SELECT V.PEERGROUP, " & _
                  "SUM(CASE WHEN  V.[Above50PercentVendor] = 'Y' THEN 0 " & _
                  "ELSE 1 END) AS REGULARVENDORS, " & _
                  "SUM(CASE WHEN  V.[Above50PercentVendor] = 'Y' THEN 1 " & _
                  "ELSE 0 END) AS ABOVE50VENDORS " & _
                  "FROM VENDOR V " & _
                  "WHERE V.CURRENTSTATUS IN ('3', '7') AND " & _
                  "V.CURRENTLYENROLLED = 'Y' " & _
                  "GROUP BY V.PEERGROUP) V ON V.PEERGROUP = PG.PEERGROUP"
        Else
            ' This historical branch applies the contract-date and event rules of the profile
            ' query to VENDOR directly before grouping by peer group.
            sql = "SELECT PG.PEERGROUP AS PeerGroupID, " & _
                  "PG.DESCRIPTION AS Description, " & _
                  "CASE WHEN V.REGULARVENDORS IS NULL THEN 0 " & _
                  "ELSE V.REGULARVENDORS END AS RegularVendorCount, " & _
                  "CASE WHEN V.ABOVE50VENDORS IS NULL THEN 0 " & _
                  "ELSE V.ABOVE50VENDORS END AS Above50PercentVendorCount " & _
                  "FROM PEERGROUP PG LEFT OUTER JOIN " & _
                  "(SELECT V.PEERGROUP, " & _
                  "SUM(CASE WHEN V.[Above50PercentVendor] = 'Y' THEN 0 " & _
                  "ELSE 1 END) AS REGULARVENDORS, " & _
                  "SUM(CASE WHEN V.[Above50PercentVendor] = 'Y' THEN 1 " & _
                  "ELSE 0 END) AS ABOVE50VENDORS " & _
                  "FROM VENDOR V " & _
                  "WHERE DATEINITCONTRACT <= '" & endDate.ToShortDateString & "' AND " & _
                  "NOT EXISTS (SELECT 1 " & _
                  "FROM EVENT e " & _
                  "WHERE e.VENDORID = v.VENDORID AND " & _
                  "e.TYPE IN (8, 25) AND " & _
                  "e.STARTDATE <= '" & endDate.ToShortDateString & "') AND " & _
                  "NOT EXISTS (SELECT 1 " & _
                  "FROM FOLLOWUPACTIVITY f " & _
                  "WHERE f.VENDORID = v.VENDORID AND " & _
                  "f.TYPE IN (8, 25) AND " & _
                  "f.STARTDATE <= '" & endDate.ToShortDateString & "') " & _
                  "GROUP BY V.PEERGROUP) V ON V.PEERGROUP = PG.PEERGROUP"
        End If

        Return sql
    End Function

    ''' <summary>
    ''' Inner joins keep only redeemed instruments of vendors whose PEERGROUP exists in PEERGROUP,
    ''' and each group is one combination of type, peer group and flag. STDEV of a single value is
    ''' NULL, so a group with one redemption of 12.50 reports Average 12.50, StandardDeviation 0 and
    ''' NumberOfFIRedeemed 1. There is no current-month branch here: the as-of-endDate eligibility
    ''' rules always apply.
    ''' </summary>
    Private Function BuildAveragePaymentSql(ByVal beginDate As DateTime, ByVal endDate As DateTime) As String

        Dim sql As String = String.Empty

        sql = "SELECT FI.[FOODINSTRUMENTTYPE] AS [FoodInstrumentType], "
        sql &= "       V.PEERGROUP AS PeerGroup, "
        sql &= "       PG.DESCRIPTION AS PeerGroupDesc,"
        sql &= "       CASE WHEN (AVG(FI.[PAIDAMT]) IS NULL) THEN 0 ELSE AVG(FI.PAIDAMT) END AS [Average], "
        sql &= "       CASE WHEN (STDEV(FI.[PAIDAMT])IS NULL) THEN 0 ELSE STDEV(FI.PAIDAMT) END AS [StandardDeviation], "
        sql &= "       COUNT(*) AS [NumberOfFIRedeemed], "
        sql &= "       V.[Above50PercentVendor] "
        sql &= "  FROM FOODINSTRUMENT FI INNER JOIN "
        sql &= "       VENDOR V ON FI.[VENDORID] = V.[VENDORID] INNER JOIN "
        sql &= "       PEERGROUP PG ON V.PEERGROUP = PG.PEERGROUP"
        ' BETWEEN includes both ends. The short-date strings follow the current culture's format
        ' and are parsed by the server.
        sql &= " WHERE FI.[PAIDDATE] BETWEEN '" & beginDate.ToShortDateString & "' AND '" & endDate.ToShortDateString & "' AND "
        sql &= "       V.[DATEINITCONTRACT] <= '" & endDate.ToShortDateString & "' AND "
        sql &= "       NOT EXISTS (SELECT 1 "
        sql &= "                     FROM EVENT E "
        sql &= "                    WHERE E.[VENDORID] = V.[VENDORID] AND "
        sql &= "                          E.[TYPE] IN(8, 25) AND "
        sql &= "                          E.[STARTDATE] <= '" & endDate.ToShortDateString & "') AND "
        sql &= "       NOT EXISTS (SELECT 1 "
        sql &= "                     FROM FOLLOWUPACTIVITY FA "
        sql &= "                    WHERE FA.[VENDORID] = V.[VENDORID] AND "
        sql &= "                          FA.[TYPE] IN(8, 25) AND "
        sql &= "                       FA.[STARTDATE] <= '" & endDate.ToShortDateString & "') AND "
        ' Keeps only type and peer group pairs that above-50-percent vendors redeemed in the
        ' period. Regular-vendor rows therefore appear only beside an above-50 row for the same
        ' pair. The pair is matched as text, so type '12' with peer group 3 gives '12-3'.
        sql &= "       FI.[FOODINSTRUMENTTYPE] + '-' + Convert(VARCHAR(2), V.PEERGROUP, 0) "
        ' The subquery repeats the outer eligibility rules against V2, so the allowed pairs come
        ' from the same vendors as the outer rows. Its GROUP BY only removes duplicate pairs and
        ' does not change which rows pass IN.
        sql &= "       IN (SELECT FI2.[FOODINSTRUMENTTYPE] + '-' + CONVERT(VARCHAR(2),V2.PEERGROUP,0) "
        sql &= "             FROM FOODINSTRUMENT FI2 INNER JOIN "
        sql &= "                  VENDOR V2 ON FI2.[VENDORID] = V2.[VENDORID] "
        sql &= "            WHERE V2.[Above50PercentVendor] = 'Y' AND "
        sql &= "                  FI2.[PAIDDATE] BETWEEN '" & beginDate.ToShortDateString & "' AND '" & endDate.ToShortDateString & "' AND "
        sql &= "                  V2.[DATEINITCONTRACT] <= '" & endDate.ToShortDateString & "' AND "
        sql &= "               NOT EXISTS (SELECT 1 "
        sql &= "                             FROM EVENT E "
        sql &= "                            WHERE E.[VENDORID] = V2.[VENDORID] AND "
        sql &= "                                  E.[TYPE] IN(8, 25) AND "
        sql &= "                                  E.[STARTDATE] <= '" & endDate.ToShortDateString & "') AND "
        sql &= "               NOT EXISTS (SELECT 1 "
        sql &= "                             FROM FOLLOWUPACTIVITY FA "
        sql &= "                            WHERE FA.[VENDORID] = V2.[VENDORID] AND "
        sql &= "                                  FA.[TYPE] IN(8, 25) AND "
        sql &= "                                  FA.[STARTDATE] <= '" & endDate.ToShortDateString & "')"
        sql &= "           GROUP BY FI2.[FOODINSTRUMENTTYPE] + '-' + CONVERT(VARCHAR(2),V2.PEERGROUP,0)) "
        sql &= "GROUP BY FI.[FOODINSTRUMENTTYPE], V.PEERGROUP, PG.DESCRIPTION, V.[Above50PercentVendor] "
        ' Peer groups come out highest first. Types sort numerically through the INT cast, so '9'
        ' comes before '10', and within a pair 'N' rows come before 'Y' rows. A type value that is
        ' not a whole number makes the cast, and so the query, fail.
        sql &= "ORDER BY V.PEERGROUP DESC, CAST(FI.[FOODINSTRUMENTTYPE] AS INT), V.[Above50PercentVendor] "

        Return sql
    End Function
    ''' <summary>
    ''' Each description joins the item quantity, cast to INT, with the item text: QUANTITY 3 and
    ''' DESCRIPTION 'Cereal' give '3 - Cereal', and a QUANTITY of 1.5 becomes '1'. The inner join
    ''' drops distribution items that have no FOODINSTRUMENTTYPEITEM row.
    ''' </summary>
    Private Function BuildFoodInstrumentTypeItemDescriptionSelectSql() As String
        Dim sql As String = "SELECT " & vbCrLf & _
                            "FITI.[FOODINSTRUMENTTYPE] AS [FoodInstrumentTypeID], " & vbCrLf & _
                            "FDI.[DISTRIBUTIONITEMID] AS [DistributionItemID], " & vbCrLf & _
                            "CONVERT(VARCHAR,(CAST(FITI.QUANTITY AS INT)),0) + ' - ' + FDI.[DESCRIPTION] AS [Description] " & vbCrLf & _
                            "FROM " & vbCrLf & _
                            "FOODDISTRIBUTIONITEM FDI INNER JOIN " & vbCrLf & _
                            "FOODINSTRUMENTTYPEITEM FITI ON FDI.[DISTRIBUTIONITEMID] = FITI.[DISTRIBUTIONITEMID] " & vbCrLf & _
                            "ORDER BY " & vbCrLf & _
                            "CAST(FITI.[FOODINSTRUMENTTYPE] AS INT), " & vbCrLf & _
                            "CAST(FDI.[DISTRIBUTIONITEMID] AS INT)"
        Return sql
    End Function

    ''' <summary>
    ''' The folders are built on the application side from the AppDomain base directory and returned
    ''' as literal columns. Each single quote is doubled, so a folder named a'b reaches SQL Server
    ''' as 'a''b'. One row comes back for each STATEMENT row with STMTID 90003.
    ''' </summary>
    Private Function BuildPathSelectSql() As String
        Dim sql As String = "SELECT '" & _
        (System.AppDomain.CurrentDomain.BaseDirectory & _
        "..\Reports").Replace("'", "''") & _
        "' AS [SourceDirectory], '" & _
        (System.AppDomain.CurrentDomain.BaseDirectory & _
         "..\Output\Vendor\CostContainment").Replace("'", "''") & _
        "' AS [DestinationDirectory], [STMTTEMPLATENAME] AS ReportName " & _
        "FROM STATEMENT WHERE [STMTID] = 90003"
        Return sql
    End Function

    ''' <summary>
    ''' SqlDataAdapter.Fill opens a closed connection and closes it again itself, but it leaves an
    ''' already open connection open. The Finally block closes such a connection unless DBHelper
    ''' reports a transaction, which needs it kept open. An exception from Fill still reaches the
    ''' caller after this cleanup.
    ''' </summary>
    Private Overloads Function GetData(ByVal sql As String) As DataSet
        Dim result As DataSet
        Try
            Dim data As New DataSet
            Dim adapter As IDbDataAdapter
            adapter = GetAdapter(sql, DBHelper.DatabaseConnection)
            adapter.Fill(data)
            result = data
        Finally
            If (DBHelper.inTransaction = False) AndAlso _
                (DBHelper.DatabaseConnection.State = System.Data.ConnectionState.Open) Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Uses the adapter's default command timeout, whereas the cost neutrality manager sets 600
    ''' seconds.
    ''' </summary>
    Private Function GetAdapter(ByVal sql As String, ByVal connection As IDbConnection) As IDbDataAdapter
        Return New SqlDataAdapter(sql, CType(connection, SqlConnection))
    End Function

End Class
