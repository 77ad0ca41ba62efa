' Builds and runs the queries behind the cost neutrality report. The detail query lists each
' redeemed food instrument of vendors eligible as of endDate. It keeps only food instrument types
' that both above-50-percent and regular vendors redeemed, and whose smaller of those two counts
' falls inside the caller's range. The other methods return item descriptions, the quarters basis
' date and the report folders, and every query goes through GetData, whose adapter allows 600
' seconds.
Option Explicit On
Imports System.Data.SqlClient

Public Class CostNeutralityDataManager
    Inherits Common.BusinessManagerBase

    ''' <summary>
    ''' A missing maximum becomes 0, which never exceeds a non-negative minimum, so the builder then
    ''' applies only the lower bound: min 5 with no max yields only MINCOUNT &gt;= 5.
    ''' </summary>
    Public Function GetCostNeutralityReportDetailData(ByVal beginDate As DateTime, ByVal endDate As DateTime, _
                                                      ByVal minFoodInstruments As Nullable(Of Integer), _
                                                      ByVal maxFoodInstruments As Nullable(Of Integer)) As DataSet
        If Not maxFoodInstruments.HasValue Then
            maxFoodInstruments = 0
        End If

        Return GetData(BuildCostNeutralityDetailSelectSql(beginDate, endDate, minFoodInstruments, maxFoodInstruments))
    End Function

    Public Function GetFoodInstrumentTypeItemDescriptionData() As DataSet
        Return GetData(BuildFoodInstrumentTypeItemDescriptionSelectSql())
    End Function

    Public Function GetQuartersBasisData() As DataSet
        Return GetData(BuildQuartersBasisSelectSql())
    End Function

    Public Function GetPathData() As DataSet
        Return GetData(BuildPathSelectSql())
    End Function

    ''' <summary>
    ''' Subquery A counts above-50-percent redemptions per type and B counts 'N' redemptions per
    ''' type, both under the same period, contract-date and event rules as the outer rows. A and B
    ''' are inner-joined on type, so a type redeemed by only one kind of vendor drops out entirely.
    ''' </summary>
    Private Function BuildCostNeutralityDetailSelectSql(ByVal beginDate As DateTime, ByVal endDate As DateTime, _
                                                        ByVal minFoodInstruments As Nullable(Of Integer), _
                                                        ByVal maxFoodInstruments As Nullable(Of Integer)) As String
        Dim sql As String = "SELECT SerialNo, " & vbCrLf
        sql &= "       FoodInstrumentType, " & vbCrLf
        sql &= "       PeerGroup, " & vbCrLf
        sql &= "       PaidAmount," & vbCrLf
        sql &= "       PaidDate," & vbCrLf
        sql &= "       Above50PercentVendor" & vbCrLf
        sql &= "  FROM (SELECT FI.SERIALNO AS SerialNo, " & vbCrLf
        sql &= "               FI.[FOODINSTRUMENTTYPE] AS [FoodInstrumentType], " & vbCrLf
        sql &= "               V.PEERGROUP AS PeerGroup, " & vbCrLf
        sql &= "			    FI.PAIDAMT AS PaidAmount," & vbCrLf
        sql &= "  			    FI.PAIDDATE AS PaidDate," & vbCrLf
        sql &= "   			V.[Above50PercentVendor]," & vbCrLf
        ' MINCOUNT is the smaller of the two counts, and every instrument row of the type carries
        ' it: 40 above-50 and 120 regular redemptions give 40. On a tie both branches give the
        ' same number.
        sql &= "   		    CASE WHEN(B.NOTOVERFICOUNT > A.OVERFICOUNT) " & vbCrLf
        sql &= "				     THEN A.OVERFICOUNT " & vbCrLf
        sql &= "				     ELSE B.NOTOVERFICOUNT " & vbCrLf
        sql &= "			    END AS MINCOUNT " & vbCrLf
        sql &= "		   FROM FOODINSTRUMENT FI," & vbCrLf
        sql &= "  			    VENDOR V," & vbCrLf
        sql &= " 			    (SELECT FI2.[FOODINSTRUMENTTYPE], COUNT(*) AS OVERFICOUNT" & vbCrLf
        sql &= "                  FROM FOODINSTRUMENT FI2," & vbCrLf
        sql &= "                       Vendor V2" & vbCrLf
        sql &= "			      WHERE FI2.VENDORID = V2.VENDORID AND" & vbCrLf
        sql &= "					    V2.[Above50PercentVendor] = 'Y' AND" & vbCrLf
        sql &= "                       FI2.[PAIDDATE] BETWEEN '" & beginDate.ToShortDateString & "' AND '" & endDate.ToShortDateString & "' AND " & vbCrLf
        sql &= "					    V2.[DATEINITCONTRACT] <= '" & endDate.ToShortDateString & "' AND" & vbCrLf
        sql &= "					    NOT EXISTS (SELECT 1 FROM Event E " & vbCrLf
        sql &= "                                    WHERE(E.[VENDORID] = V2.[VENDORID])" & vbCrLf
        sql &= "								       AND E.[TYPE] IN(8, 25) " & vbCrLf
        sql &= "								       AND E.[STARTDATE] <= '" & endDate.ToShortDateString & "') AND " & vbCrLf
        sql &= "					    NOT EXISTS (SELECT 1 FROM FOLLOWUPACTIVITY FA " & vbCrLf
        sql &= "                                    WHERE(FA.[VENDORID] = V2.[VENDORID])" & vbCrLf
        sql &= "								       AND FA.[TYPE] IN(8, 25) " & vbCrLf
        sql &= "								       AND FA.[STARTDATE] <=  '" & endDate.ToShortDateString & "') " & vbCrLf
        sql &= "			     GROUP BY FI2.[FOODINSTRUMENTTYPE]) A, " & vbCrLf
        sql &= "			    (SELECT FI2.[FOODINSTRUMENTTYPE], COUNT(*) AS NOTOVERFICOUNT" & vbCrLf
        sql &= "			       FROM FOODINSTRUMENT FI2," & vbCrLf
        sql &= "                       Vendor V2" & vbCrLf
        sql &= "			      WHERE FI2.VENDORID = V2.VENDORID AND" & vbCrLf
        sql &= "					    V2.[Above50PercentVendor] = 'N' AND" & vbCrLf
        sql &= "                       FI2.[PAIDDATE] BETWEEN '" & beginDate.ToShortDateString & "' AND '" & endDate.ToShortDateString & "' AND " & vbCrLf
        sql &= "					    V2.[DATEINITCONTRACT] <= '" & endDate.ToShortDateString & "' AND" & vbCrLf
        sql &= "					    NOT EXISTS (SELECT 1 FROM Event E " & vbCrLf
        sql &= "                                    WHERE(E.[VENDORID] = V2.[VENDORID])" & vbCrLf
        sql &= "								       AND E.[TYPE] IN(8, 25) " & vbCrLf
        sql &= "								       AND E.[STARTDATE] <= '" & endDate.ToShortDateString & "') AND " & vbCrLf
        sql &= "					    NOT EXISTS (SELECT 1 FROM FOLLOWUPACTIVITY FA " & vbCrLf
        sql &= "                                    WHERE(FA.[VENDORID] = V2.[VENDORID])" & vbCrLf
        sql &= "								       AND FA.[TYPE] IN(8, 25) " & vbCrLf
        sql &= "								       AND FA.[STARTDATE] <= '" & endDate.ToShortDateString & "') " & vbCrLf
        sql &= "			     GROUP BY FI2.[FOODINSTRUMENTTYPE]) B " & vbCrLf
        ' Outer rows use the same eligibility rules. A vendor whose flag is neither 'Y' nor 'N'
        ' still supplies rows here, although neither A nor B counts it.
        sql &= "         WHERE  FI.VENDORID = V.VENDORID AND" & vbCrLf
        sql &= "                FI.[PAIDDATE] BETWEEN '" & beginDate.ToShortDateString & "' AND '" & endDate.ToShortDateString & "' AND " & vbCrLf
        sql &= "			     V.[DATEINITCONTRACT] <= '" & endDate.ToShortDateString & "' AND" & vbCrLf
        sql &= "			     FI.[FOODINSTRUMENTTYPE] = A.FOODINSTRUMENTTYPE AND" & vbCrLf
        sql &= "			     FI.[FOODINSTRUMENTTYPE] = B.FOODINSTRUMENTTYPE AND" & vbCrLf
        sql &= "			     NOT EXISTS (SELECT 1 FROM Event E " & vbCrLf
        sql &= "                             WHERE(E.[VENDORID] = V.[VENDORID])" & vbCrLf
        sql &= "							    AND E.[TYPE] IN(8, 25) " & vbCrLf
        sql &= "							    AND E.[STARTDATE] <= '" & endDate.ToShortDateString & "') AND " & vbCrLf
        sql &= "			     NOT EXISTS (SELECT 1 FROM FOLLOWUPACTIVITY FA " & vbCrLf
        sql &= "                             WHERE(FA.[VENDORID] = V.[VENDORID])" & vbCrLf
        sql &= "							    AND FA.[TYPE] IN(8, 25) " & vbCrLf
        sql &= "							    AND FA.[STARTDATE] <= '" & endDate.ToShortDateString & "')) C " & vbCrLf
        ' Both bounds are inclusive and apply only when max is strictly greater than min: min 10
        ' and max 50 keep a type with MINCOUNT 40 and drop one with 60. Equal bounds, such as 20
        ' and 20, fall to the else branch and keep every type with MINCOUNT 20 or more.
        If (maxFoodInstruments.HasValue And minFoodInstruments.HasValue) AndAlso (maxFoodInstruments > minFoodInstruments) Then
            sql &= " WHERE C.MINCOUNT >= " & (If(minFoodInstruments.HasValue, minFoodInstruments, Nothing)) & _
                      " AND C.MINCOUNT <= " & (If(maxFoodInstruments.HasValue, maxFoodInstruments, Nothing)) & " " & vbCrLf
        Else
            sql &= " WHERE C.MINCOUNT >= " & (If(minFoodInstruments.HasValue, minFoodInstruments, Nothing)) & " " & vbCrLf
        End If
        ' Sorts by peer group, then type numerically, then flag, then serial number, so each
        ' type's regular rows come before its above-50 rows.
        sql &= "ORDER BY PeerGroup, CAST(FOODINSTRUMENTTYPE AS INT), Above50PercentVendor, SerialNo"

        Return sql
    End Function

    ''' <summary>
    ''' The text is the same as the description query in the cost containment manager: quantity cast
    ''' to INT, a dash, then the item description.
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
    ''' Returns FEDCURYRSTARTDT under the name QuartersBasisDate, one row for each PROCESSCONTROL
    ''' row.
    ''' </summary>
    Private Function BuildQuartersBasisSelectSql() As String
        Dim sql As String = "SELECT [FEDCURYRSTARTDT] AS [QuartersBasisDate] " & _
                            "FROM PROCESSCONTROL"
        Return sql
    End Function

    ''' <summary>
    ''' Builds the folders and doubles quotes as the cost containment paths do. Here the output
    ''' folder ends in CostNeutrality, and the template comes from the STATEMENT row with STMTID
    ''' 90004.
    ''' </summary>
    Private Function BuildPathSelectSql() As String
        Dim sql As String = "SELECT '" & _
        (System.AppDomain.CurrentDomain.BaseDirectory & _
        "..\Reports").Replace("'", "''") & _
        "' AS [SourceDirectory], '" & _
        (System.AppDomain.CurrentDomain.BaseDirectory & _
         "..\Output\Vendor\CostNeutrality").Replace("'", "''") & _
        "' AS [DestinationDirectory], [STMTTEMPLATENAME] AS ReportName " & _
        "FROM STATEMENT WHERE [STMTID] = 90004"
        Return sql
    End Function

    ''' <summary>
    ''' Closes a connection the caller left open unless DBHelper reports a transaction; Fill itself
    ''' closes any connection it opened.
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
    ''' Raises the command timeout to 600 seconds from the adapter's default, so the detail query
    ''' with its correlated subqueries can run for up to ten minutes before failing.
    ''' </summary>
    Private Function GetAdapter(ByVal sql As String, ByVal connection As IDbConnection) As IDbDataAdapter
        Dim dataAdapter As New SqlDataAdapter(sql, CType(connection, SqlConnection))
        dataAdapter.SelectCommand.CommandTimeout = 600
        Return dataAdapter
    End Function

End Class
