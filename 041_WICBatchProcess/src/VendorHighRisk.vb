' Builds one month's vendor risk data and redemption totals with SQL strings that carry Qualifier
' before each table name. CreateHighRiskData deletes and reinserts one VendorHighRisk row per
' vendor for the month. FlagLowVarVendor, FlagHighAvgVendor, SetOutOfArea and FlagHighCostVendor
' then set LoVar, HighAvg, OutsideArea and HighCost on rows whose HighRiskMonth equals the current
' month, so they match nothing until those rows exist. Every public method first calls
' GetCurrentMonth to fill the shared month fields, runs its writes in a DBHelper transaction,
' rolls back and rethrows on error, and closes the connection afterwards once no transaction is
' open.
Option Explicit On
Option Strict On

Imports Wic.Common
Imports System.Math

''' <summary>
''' Used to  Flag VendorHighRisk data
''' </summary>
Public Class VendorHighRisk : Inherits EOMReportingBase
    ''' <summary>
    ''' Category name that FlagHighCostVendor looks for in ReferenceDictionary to read the lower
    ''' percentage of its price band from the EXTERNALID column.
    ''' </summary>
    Public Const gsCATEGORY_HIGH_COST_VEN_UNDER_PCT As String = "HIGHCOSTVENUNDERPCT"

    'Used for Selecting current or previous month
    Private msCurrentMonthBegin As String
    ''' <summary>
    ''' The begin and end dates are set by GetCurrentMonth and used as the inclusive BETWEEN bounds
    ''' on PaidDate, each placed inside quotes as a string literal.
    ''' </summary>
    Private msCurrentMonthEnd As String
    ''' <summary>
    ''' Year-month string that keys VendorHighRisk rows; every update and the delete in this class
    ''' filter on it.
    ''' </summary>
    Private msHighRiskMonth As String

    '''<Summary>
    '''Flags Vendors with a low variance in amount paid for a Food Instrument
    ''' at least 5 times in the month
    ''' with paid amounts in at least 2 different food instruments
    ''' and the difference between minimum and maximum paid
    ''' is less than 10% of the maximum paid
    '''</Summary>
    Public Sub FlagLowVarVendor()
        ' Any failure in building or running the statement rolls back the transaction and
        ' rethrows, so LoVar is either set for all matching vendors or for none.
        Try
            Dim strSQL As String
            'Get the system date info
            GetCurrentMonth()

            DBHelper.BeginTrans()

            'Reset Low Variance R4
            strSQL = "UPDATE " & Qualifier & VENDORHIGHRISK
            ' Only rows already inserted for the month are touched; the vendor list comes from the
            ' subquery that follows.
            strSQL = strSQL & " SET "
            ' The value written is whatever SQLFormat returns for "Y"; the other flag methods use
            ' the same call.
            strSQL = strSQL & "LoVar = " & Common.Utilities.SQLFormat("Y")
            strSQL = strSQL & " WHERE HighRiskMonth = '" & msHighRiskMonth & "'"
            strSQL = strSQL & " AND VendorID IN "
            ' DISTINCT is needed because the FI derived table has one row per vendor and
            ' instrument type, so a vendor can qualify through several types.
            strSQL = strSQL & "(SELECT DISTINCT(FI.VendorID)"
            strSQL = strSQL & " From ("
            ' Per vendor and instrument type, the smallest and largest amount paid this month,
            ' counting only types that contain an item whose base food category is not 'A'. The
            ' joins to type items can repeat a payment once per item, but duplicates do not change
            ' MIN or MAX.
            strSQL = strsql & "SELECT FI.VendorID, MIN(FI.PaidAmt) as MinAmt, MAX(FI.PaidAmt) as MaxAmt"
            strSQL = strsql & " FROM " & Qualifier & "FoodInstrument FI, " & Qualifier & "FoodInstrumentTypeItem FITI," & Qualifier & "FoodDistributionItem FDC"
            strSQL = strsql & " WHERE FI.PaidDate BETWEEN '" & msCurrentMonthBegin & "' AND '" & msCurrentMonthEnd + "'"
            strSQL = strsql & " AND FI.FOODINSTRUMENTTYPE = FITI.FoodInstrumentType"
            strSQL = strsql & " AND FITI.DistributionItemID = FDC.DistributionItemID"
            strSQL = strsql & " AND FDC.BaseFoodCategoryID <> 'A'"
            strSQL = strsql & " GROUP BY FI.VendorID, FI.FoodInstrumentType"
            ' Keeps only groups with a positive maximum, so MaxAmt is never zero when the ratio
            ' below divides by it.
            strSQL = strSQL & " HAVING MAX(FI.PaidAmt) > 0 "
            strSQL = strSQL & ") FI,"
            strSQL = strsql & " ("
            ' FIT counts all of the vendor's instruments paid this month, across every type and
            ' with no category filter.
            strSQL = strsql & "SELECT FI.VendorID, count(*) AS TOTFI"
            strSQL = strsql & " FROM " & qualifier & "FoodInstrument FI"
            strSQL = strsql & " WHERE FI.PaidDate BETWEEN '" & msCurrentMonthBegin & "' AND '" & msCurrentMonthEnd + "'"
            strSQL = strsql & " GROUP BY FI.VendorID"
            strSQL = strsql & ") FIT"
            ' The spread must be under 10% of the maximum. Example: min 9.50 and max 10.00 give
            ' 0.50 / 10.00 = 0.05, which is flagged; min 8.00 and max 10.00 give 0.20, which is
            ' not.
            strSQL = strSQL & " WHERE (((MaxAmt - MinAmt) / MaxAmt) < 0.1)"
            ' Excludes groups where every payment was the same amount, since a zero spread would
            ' otherwise pass the ratio test.
            strSQL = strSQL & " AND MaxAmt - MinAmt <> 0"
            ' The vendor needs at least 5 instruments paid in the month; a vendor with 4 is never
            ' flagged, whatever its spread.
            strSQL = strSQL & " AND 5 <= FIT.TOTFI"
            strSQL = strSQL & " AND FI.VendorID = FIT.VendorID)"
            DBHelper.ExecuteNonQuery(strSQL)

            ' Commit happens only after the single update has succeeded.
            DBHelper.CommitTrans()

        Catch ex As Exception
            ' Rethrow passes the error to the caller after the rollback, so the batch sees the
            ' failure.
            DBHelper.RollbackTrans()
            Common.Utilities.Rethrow(ex)
        Finally
            ' The connection is closed only when DBHelper reports no open transaction, so a
            ' caller's transaction that is still running keeps its connection.
            If Not DBHelper.inTransaction Then
                ' close the connection in case of finally block.
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub 'FlagLowVarVendor


    '''<Summary>
    '''Flags vendors with Average Food Instrument amounts in a food instrument over a percentage
    ''' based on peer group
    ''' and
    ''' Selling a minimum of x food items
    ''' where minimum x is determined by a system parameter item
    '''</Summary>
    Public Sub FlagHighAvgVendor()
        Try
            ' Both parameters stay at 0 if ReferenceDictionary has no matching row. A 0 percentage
            ' makes the threshold equal the peer average, and a 0 minimum lets every instrument
            ' type pass the item-count test.
            Dim intHighAvgVendorOverPct As Int32
            Dim intItemsPerInstrumentMin As Int32
            Dim pdsReference As DataSet
            Dim strSql As String
            Dim pdRowViewer As DataRowView

            GetCurrentMonth()

            'Get the high risk params
            strSql = "SELECT CATEGORY, EXTERNALID FROM "
            strSql = strSql & Qualifier & "ReferenceDictionary"
            strSql = strSql & " WHERE "
            ' Fetches every category starting with HIGH; the loop keeps only the two values this
            ' method needs.
            strSql = strSql & "Category LIKE 'HIGH%'"

            'get the data set
            pdsReference = DBHelper.ExecuteDataSet(strSql)
            Dim lastId As String
            For Each pdRowViewer In pdsReference.Tables(0).DefaultView
                ' Column 0 is CATEGORY and column 1 is EXTERNALID, in the order of the SELECT
                ' above.
                lastId = CStr(Common.Utilities.IsItNull(pdRowViewer(0)))

                ' If a category appears more than once, the value from the last row read wins,
                ' because each match overwrites the variable.
                If lastId = gsCATEGORY_HIGH_COST_MIN_FOOD_ITEMS Then
                    intItemsPerInstrumentMin = CInt(Common.Utilities.IsItNull(pdRowViewer(1)))
                ElseIf lastId = gsCATEGORY_HIGH_AVG_VEN_OVER_PCT Then
                    intHighAvgVendorOverPct = CInt(Common.Utilities.IsItNull(pdRowViewer(1)))
                End If
            Next

            ' The reference data is read before the transaction starts, so only the update runs
            ' inside it.
            DBHelper.BeginTrans()

            'Reset High Average Paid Vendors
            strSql = "UPDATE " & Qualifier & VENDORHIGHRISK
            strSql = strSql & " SET "
            strSql = strSql & "HighAvg = " & Common.Utilities.SQLFormat("Y")
            strSql = strSql & " WHERE HighRiskMonth = '" & msHighRiskMonth & "'"
            strSql = strSql & " AND VendorID IN ("
            strSql = strSql & "SELECT VendorID "
            strSql = strSql & "FROM ("
            ' For each vendor, counts this month's instruments of every type whose vendor average
            ' exceeds the raised peer average; that count becomes VenCnt.
            strsql = strsql & "SELECT BIG.VENDORID, COUNT(*) as VenCnt"
            strsql = strsql & " FROM " & Qualifier & "FoodInstrument FI2,"
            strsql = strsql & "("
            strsql = strsql & "SELECT UFIT.FOODINSTRUMENTTYPE, "
            ' Dividing by 100.0 keeps the percentage fractional. Example: AVGPRICE 20 and a
            ' parameter of 15 give 20 + 20 * 0.15 = 23, so a vendor averaging 23.50 for that type
            ' is above its peers.
            strsql = strsql & " UFI.VENDORID, UFI.PEERGROUP, UFI.AVGPRICE, UFI.AVGPRICE + (UFI.AVGPRICE * (" & intHighAvgVendorOverPct & " / 100.0)) AS AVGPEERPRICE"
            strsql = strsql & ", AVG(UFI.PAIDAMT) AS AVGVENDORPAID"
            strsql = strsql & " From"
            strsql = strsql & "("
            ' UFIT lists the instrument types that are eligible: those containing an item with
            ' base food category 'A', together with those having at least the minimum number of
            ' items. UNION removes a type found in both lists, so it joins only once.
            strsql = strsql & "Select FOODINSTRUMENTTYPE"
            strSql = strSql & " From"
            strsql = strsql & "(SELECT DISTINCT FITI.FOODINSTRUMENTTYPE"
            strsql = strsql & " FROM " & Qualifier & "FoodInstrumentTypeItem FITI," & Qualifier & "FoodDistributionItem FDC"
            strsql = strsql & " Where FDC.DISTRIBUTIONITEMID = FITI.DISTRIBUTIONITEMID"
            strsql = strsql & " AND FDC.BASEFOODCATEGORYID = 'A'"
            strsql = strsql & ") AS X "
            strsql = strsql & " Union"
            strsql = strsql & " Select FOODINSTRUMENTTYPE"
            strsql = strsql & " From"
            strsql = strsql & " (SELECT DISTINCT FIT.FOODINSTRUMENTTYPE"
            strsql = strsql & " FROM " & Qualifier & "FoodInstrumentType  FIT," & Qualifier & "FoodInstrumentTypeItem FITI "
            strsql = strsql & " Where FITI.FoodInstrumentType = FIT.FoodInstrumentType"
            ' A correlated count of all items in the type; a type with 3 items passes when the
            ' minimum is 3 or less.
            strSql = strSql & " AND (SELECT COUNT(*)"
            strsql = strsql & " FROM " & Qualifier & "FoodInstrumentTypeItem FITI2"
            strsql = strsql & " WHERE FITI2.FOODINSTRUMENTTYPE = FIT.FOODINSTRUMENTTYPE) >=" & intItemsPerInstrumentMin
            strsql = strsql & ") AS X "
            strsql = strsql & ") AS UFIT"
            strSql = strSql & ","
            strSql = strSql & " ("
            ' UFI pairs each payment made this month with the vendor's peer group and that group's
            ' average price for the instrument type. A payment drops out when its vendor or peer
            ' price row is missing.
            strSql = strSql & "SELECT "
            strSql = strSql & " FI.VendorID,"
            strSql = strSql & " FI.FOODINSTRUMENTTYPE,"
            strSql = strSql & " FI.PAIDDATE,"
            strSql = strSql & " FI.PAIDAMT,"
            strSql = strSql & " V.PEERGROUP,"
            strSql = strSql & " PGFITP.AVGPRICE"
            strSql = strSql & " FROM " & Qualifier & "FoodInstrument FI,"
            strSql = strSql & Qualifier & "Vendor V,"
            strSql = strSql & Qualifier & "PEERGROUPFOODINSTTYPEPRICE PGFITP"
            strSql = strSql & " WHERE FI.PaidDate BETWEEN '" & msCurrentMonthBegin & "' and '" + msCurrentMonthEnd & "'"
            strSql = strSql & " AND V.VENDORID = FI.VENDORID"
            strSql = strSql & " AND PGFITP.PEERGROUP = V.PEERGROUP"
            strSql = strSql & " AND PGFITP.FOODINSTRUMENTTYPE = FI.FOODINSTRUMENTTYPE"
            strSql = strSql & "   ) UFI"
            strSql = strSql & " Where UFI.FoodInstrumentType = UFIT.FoodInstrumentType"
            ' One BIG row per type, vendor, peer group and peer price, carrying the vendor's
            ' average paid for that type.
            strSql = strSql & " GROUP BY UFIT.FOODINSTRUMENTTYPE, UFI.VENDORID, UFI.AVGPRICE, UFI.PEERGROUP"
            strSql = strSql & ") BIG"
            ' Joining FoodInstrument again turns each qualifying type into one row per instrument
            ' the vendor was paid for in the month, so the outer COUNT counts instruments rather
            ' than types.
            strSql = strSql & " WHERE FI2.VendorID = BIG.VENDORID"
            strSql = strSql & " AND FI2.FoodInstrumentType = BIG.FoodInstrumenttype"
            strSql = strSql & " AND FI2.PaidDate BETWEEN '" & msCurrentMonthBegin & "' and '" & msCurrentMonthEnd & "'"
            strSql = strSql & " AND BIG.AVGVENDORPAID > BIG.AVGPEERPRICE"
            strSql = strSql & " GROUP BY BIG.VENDORID"
            strSql = strSql & ")"
            ' At least 10 such instruments are required. Example: 6 instruments of one qualifying
            ' type and 5 of another give VenCnt 11 and a flag; only the 6 gives no flag.
            strsql = strsql & " AS X WHERE VenCnt >= 10)"

            ' The whole nested query runs as one update, inside the transaction.
            DBHelper.ExecuteNonQuery(strSql)

            DBHelper.CommitTrans()

        Catch ex As Exception
            DBHelper.RollbackTrans()
            Common.Utilities.Rethrow(ex)
        Finally
            If Not DBHelper.inTransaction Then
                ' close the connection in case of finally block.
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub 'FlagHighAvgVendor

    ''' <Summary>
    ''' Flags vendor is outside of LA area
    ''' </Summary>
    Public Sub SetOutOfArea()
        Try

            ' Called here only for msHighRiskMonth; the vendor subquery below has no PaidDate
            ' filter, so it looks at instruments from any date.
            GetCurrentMonth()

            DBHelper.BeginTrans()

            'Reset Outside Area Risk Vendors
            Dim strSQL As String
            strSQL = "UPDATE " & Qualifier & VENDORHIGHRISK
            strSQL = strSQL & " SET "
            strSQL = strSQL & "OutsideArea = " & Common.Utilities.SQLFormat("Y")
            strSQL = strSQL & " WHERE HighRiskMonth = '" & msHighRiskMonth & "'"
            strSQL = strSQL & " AND VendorID IN ("
            ' A vendor is selected when any of its instruments belongs to a set whose agency has
            ' no VendorLAAssociation row for that vendor.
            strSQL = strSQL & " SELECT DISTINCT (A.VendorID)"
            strSQL = strSQL & " FROM "
            strSQL = strSQL & Qualifier & "FoodInstrument A, "
            strSQL = strSQL & Qualifier & "FOODINSTRUMENTSET B "
            strSQL = strSQL & " WHERE "
            ' Instruments with no vendor are left out, since they cannot name a vendor row to
            ' flag.
            strSQL = strSQL & "A.VendorID IS NOT NULL "
            strSQL = strSQL & "AND A.FoodInstrumentSetID = B.FoodInstrumentSetID"
            ' NOT EXISTS is true when no association row matches both this vendor and the set's
            ' agency; one matching row is enough to clear that instrument.
            strSQL = strSQL & " AND NOT EXISTS "
            strSQL = strSQL & "(SELECT C.AgencyID"
            strSQL = strSQL & " FROM "
            strSQL = strSQL & Qualifier & "VendorLAAssociation C "
            strSQL = strSQL & " WHERE "
            strSQL = strSQL & "A.VendorID = C.VendorID"
            strSQL = strSQL & " AND B.AgencyID = C.AgencyID)"
            strSQL = strSQL & " GROUP BY VendorID)"

            DBHelper.ExecuteNonQuery(strSQL)

            ' Commit follows the single update, as in the other flag methods.
            DBHelper.CommitTrans()

        Catch ex As Exception
            DBHelper.RollbackTrans()
            Common.Utilities.Rethrow(ex)
        Finally
            If Not DBHelper.inTransaction Then
                ' close the connection in case of finally block.
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

    End Sub 'SetOutOfArea

    ''' <summary>
    ''' Used to  Flag HighCostVendor's data
    ''' </summary>
    Public Sub FlagHighCostVendor()
        Try
            ' Both percentages default to 0 when their category is missing, which narrows the band
            ' to exactly the peer average price.
            Dim intHighCostVendorOverPct, intHighCostVendorUnderPct As Int32
            Dim pdsReference As DataSet
            Dim strSql As String
            Dim pdRowViewer As DataRowView

            GetCurrentMonth()

            'Get the high cost vendor params
            strSql = "SELECT CATEGORY, EXTERNALID FROM "
            strSql = strSql & Qualifier & "ReferenceDictionary"
            strSql = strSql & " WHERE "
            strSql = strSql & "Category LIKE 'HIGH%'"

            'get the data set
            pdsReference = DBHelper.ExecuteDataSet(strSql)

            Dim lastId As String
            For Each pdRowViewer In pdsReference.Tables(0).DefaultView
                lastId = CStr(Common.Utilities.IsItNull(pdRowViewer(0)))

                ' As in FlagHighAvgVendor, a repeated category keeps the value from the last row
                ' read.
                If lastId = gsCATEGORY_HIGH_COST_VEN_OVER_PCT Then
                    intHighCostVendorOverPct = CInt(Common.Utilities.IsItNull(pdRowViewer(1)))
                ElseIf lastId = gsCATEGORY_HIGH_COST_VEN_UNDER_PCT Then
                    intHighCostVendorUnderPct = CInt(Common.Utilities.IsItNull(pdRowViewer(1)))
                End If
            Next

            ' The transaction covers only the update; the parameters were read before it.
            DBHelper.BeginTrans()

            'Reset High Cost Vendors
            strSql = "UPDATE " & Qualifier & VENDORHIGHRISK
            strSql = strSql & " SET "
            strSql = strSql & "HighCost = " & Common.Utilities.SQLFormat("Y")
            strSql = strSql & " WHERE HighRiskMonth = '" & msHighRiskMonth & "'"
            strSql = strSql & " AND VendorID IN "
            strSql = strSql & "(SELECT BIG.VENDORID"
            strSql = strSql & " FROM "
            strSql = strSql & "("
            strSql = strSql & "SELECT "
            ' Builds a band around the peer group's average price for each instrument type.
            ' Example: AVGPRICE 20, over 10 and under 10 give 18 to 22, so a vendor averaging 21
            ' for that type is selected and one averaging 23 is not.
            strSql = strSql & " FI.VENDORID, FI.PEERGROUP, pgfitp.AVGPRICE + (pgfitp.AVGPRICE * (" & intHighCostVendorOverPct & " / 100.0)) AS AvgPriceOver"
            strSql = strSql & ", AVG(FI.PAIDAMT) AS AVGVENDORPAID, pgfitp.AVGPRICE - (pgfitp.AVGPRICE * (" & intHighCostVendorUnderPct & " / 100.0)) AS AvgPriceUnder"
            strSql = strSql & " FROM " & Qualifier & "FoodInstrument FI,"
            strSql = strSql & Qualifier & "Vendor V,"
            strSql = strSql & Qualifier & "PEERGROUPFOODINSTTYPEPRICE PGFITP"
            strSql = strSql & " WHERE FI.PaidDate BETWEEN '" & msCurrentMonthBegin & "' and '" + msCurrentMonthEnd & "'"
            strSql = strSql & " AND V.VENDORID = FI.VENDORID"
            strSql = strSql & " AND PGFITP.PEERGROUP = V.PEERGROUP"
            strSql = strSql & " AND PGFITP.FOODINSTRUMENTTYPE = FI.FOODINSTRUMENTTYPE"
            ' Grouping by instrument type gives one average per type, so the vendor is compared
            ' with the peer price of each type separately.
            strSql = strSql & " GROUP BY FI.FoodInstrumentType, FI.VENDORID, FI.PEERGROUP, pgfitp.AVGPRICE "
            strSql = strSql & ") BIG"
            strSql = strSql & " WHERE "
            ' Both ends are inclusive, so an average equal to 18 or 22 in the example above is
            ' still inside the band.
            strSql = strSql & " BIG.AVGVENDORPAID >= BIG.AvgPriceUnder"
            strSql = strSql & " AND BIG.AVGVENDORPAID <= BIG.AvgPriceOver"
            ' A vendor is selected if any one of its instrument types falls inside the band; the
            ' grouping collapses repeats to one vendor id.
            strSql = strSql & " GROUP BY BIG.VENDORID)"

            DBHelper.ExecuteNonQuery(strSql)

            DBHelper.CommitTrans()

        Catch ex As Exception
            DBHelper.RollbackTrans()
            Common.Utilities.Rethrow(ex)
        Finally
            If Not DBHelper.inTransaction Then
                ' close the connection in case of finally block.
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub 'FlagHighCostVendor

    ''' <summary>
    ''' Used to Get Current Month processing information
    ''' </summary>
    Private Sub GetCurrentMonth()

        ' The object created here is replaced by the result of GetProcessControlInformation on the
        ' next line.
        Dim sysProcCntrl As New Utilities.ProcessControl
        Try

            Dim sysManager As New Utilities.SystemManager

            sysProcCntrl = sysManager.GetProcessControlInformation()

            ' The month end comes from process control and is formatted with DateFormat for use in
            ' SQL literals.
            msCurrentMonthEnd = sysProcCntrl.CurrentMonthEndDate.ToString(DateFormat)
            ' The month start comes from GetMonthStartDate of that end date and is converted with
            ' CStr, not with DateFormat.
            msCurrentMonthBegin = CStr(Common.Utilities.GetMonthStartDate(sysProcCntrl.CurrentMonthEndDate))

            ' The same end date yields the year-month key, so the begin date, end date and month
            ' key always describe one month.
            msHighRiskMonth = Common.Utilities.GetYearMonth(sysProcCntrl.CurrentMonthEndDate).ToString()

            sysProcCntrl = Nothing
        Catch ex As Exception
            ' Errors are passed up unchanged, so the caller's Catch performs the rollback.
            Common.Utilities.Rethrow(ex)
        End Try
    End Sub 'GetCurrentMonth

    Public Sub UpdateRedemptionHistory()
        Dim strSQL, strYearMonth As String
        Try
            ' Here the transaction starts before GetCurrentMonth, so a failure while reading
            ' process control is also rolled back.
            DBHelper.BeginTrans()

            GetCurrentMonth()
            ' msCurrentMonthBegin is parsed back into a date, so it must be readable by
            ' Convert.ToDateTime under the current culture.
            strYearMonth = CStr(Common.Utilities.GetYearMonth(Convert.ToDateTime(msCurrentMonthBegin)))

            ' Deleting the month's rows first lets a rerun replace the month's totals instead of
            ' adding duplicates.
            strSQL = "DELETE FROM " & Qualifier & "RedemptionHistory "
            strSQL = strSQL & "WHERE MonthOfRedemption = '" & strYearMonth & "'"
            DBHelper.ExecuteNonQuery(strSQL)

            ' The inserted totals per vendor are the sums of two sources combined below: paid
            ' instruments and aggregated redeemed items.
            strSQL = "INSERT INTO " & Qualifier & "RedemptionHistory" & vbCrLf
            strSQL = strSQL & "(VendorID, MonthOfRedemption, NumFIRedeemed, AmountOfFIRedeemed, CreateUserID, CreateDTTM)" & vbCrLf
            strSQL = strSQL & "SELECT DISTINCT(A.VENDORID) AS VENDORID, " & vbCrLf
            strSQL = strSQL & "       '" & strYearMonth & "', " & vbCrLf
            strSQL = strSQL & "       SUM(TOTALCOUNT), " & vbCrLf
            strSQL = strSQL & "       SUM(TOTALAMT), " & vbCrLf
            strSQL = strSQL & "       '" & mUserId & "', " & vbCrLf
            ' CreateDTTM is today's date, formatted with DateFormat and quoted as a string.
            strSQL = strSQL & "       '" & DateTime.Now.Date.ToString(DateFormat) & "'" & vbCrLf
            ' First source: the count and total PaidAmt of instruments paid this month for each
            ' vendor, leaving out instruments without a vendor.
            strSQL = strSQL & "  FROM (SELECT VENDORID AS VENDORID," & vbCrLf
            strSQL = strSQL & "               '" & strYearMonth & "' AS DATE1," & vbCrLf
            strSQL = strSQL & vbTab & "            COUNT(*) AS TOTALCOUNT, " & vbCrLf
            strSQL = strSQL & vbTab & "            SUM(PAIDAMT) AS TOTALAMT, " & vbCrLf
            strSQL = strSQL & "               '" & mUserId & "' AS USERID," & vbCrLf
            'NOTE:  Using a specific date format is a BAD practice!!!!
            strSQL = strSQL & "               '" & DateTime.Now.Date.ToString(DateFormat) & "' AS CREATEDATE" + vbCrLf
            strSQL = strSQL & "          FROM " & Qualifier & "FOODINSTRUMENT" & vbCrLf
            strSQL = strSQL & "         WHERE PAIDDATE BETWEEN '" & msCurrentMonthBegin & "' AND '" + msCurrentMonthEnd & "'" & vbCrLf
            strSQL = strSQL & "           AND VENDORID IS NOT NULL " & vbCrLf
            strSQL = strSQL & "        GROUP BY VENDORID" & vbCrLf
            ' UNION ALL keeps both rows for a vendor even when they happen to be identical, so the
            ' outer SUM adds both sources; plain UNION would drop one of them.
            strSQL = strSQL & "        UNION ALL" & vbCrLf
            ' Second source: redeemed item amounts joined to instruments paid this month, with the
            ' vendor taken from the redeemed items and matched to Vendor by numeric id.
            strSQL = strSQL & "        SELECT  V.VENDORID, "
            strSQL = strSQL & "               '" & strYearMonth & "' AS DATE1," & vbCrLf
            strSQL = strSQL & vbTab & "            COUNT(FI.FOODINSTRUMENTID) AS TOTALCOUNT, " & vbCrLf
            strSQL = strSQL & vbTab & "            SUM(FIIR.PAIDAMOUNT) AS TOTALAMT, " & vbCrLf
            strSQL = strSQL & "               '" & mUserId & "' AS USERID," & vbCrLf
            'NOTE:  Using a specific date format is a BAD practice!!!!
            strSQL = strSQL & "               '" & DateTime.Now.Date.ToString(DateFormat) & "' AS CREATEDATE" & vbCrLf
            strSQL = strSQL & "          FROM " & Qualifier & "FOODINSTRUMENT FI," & vbCrLf
            strSQL = strSQL & "               " & Qualifier & "FOODINSTRUMENTITEMREDEEMED_AGGREGATED FIIR, " & vbCrLf
            strSQL = strSQL & "               " & Qualifier & "VENDOR V " & vbCrLf
            strSQL = strSQL & "         WHERE FI.FOODINSTRUMENTID = FIIR.FOODINSTRUMENTID"
            strSQL = strSQL & "           AND FI.PAIDDATE BETWEEN '" & msCurrentMonthBegin & "' AND '" + msCurrentMonthEnd & "'" & vbCrLf
            strSQL = strSQL & "           AND FIIR.VENDORID IS NOT NULL " & vbCrLf
            ' The CASE gives NULL for vendor ids starting with 'P', so those vendors never match
            ' and are never cast. Example: a redeemed id '00123' casts to 123 and matches vendor
            ' '123', while vendor 'P456' matches nothing.
            strSQL = strSQL & "           AND cast(FIIR.VENDORID as integer) = CASE WHEN (LEFT(V.VENDORID,1) <> 'P') THEN CAST(V.VENDORID AS INTEGER) ELSE NULL END " & vbCrLf
            strSQL = strSQL & "        GROUP BY V.VENDORID) A" & vbCrLf
            ' Outer grouping merges the two rows for a vendor into one row per vendor for the
            ' month.
            strSQL = strSQL & "GROUP BY A.VENDORID" & vbCrLf
            strSQL = strSQL & "ORDER BY A.VENDORID"

            ' The delete and this insert share one transaction, so the month never stays empty
            ' after a failed insert.
            DBHelper.ExecuteNonQuery(strSQL)

            DBHelper.CommitTrans()

        Catch ex As Exception
            DBHelper.RollbackTrans()
            Common.Utilities.Rethrow(ex)
        Finally
            If Not DBHelper.inTransaction Then
                ' close the connection in case of finally block.
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Used to send the High Cost Vendor Data to High Cost Vendor Table
    ''' </summary>
    Public Sub CreateHighRiskData()
        Try
            ' Here the transaction also starts before GetCurrentMonth, so any error afterwards is
            ' rolled back.
            DBHelper.BeginTrans()
            GetCurrentMonth()

            Dim strSql As String

            'Clean up any pre-existing data that is already loaded
            strSql = "DELETE FROM " & Qualifier & "VendorHighRisk "
            ' Removes the month's existing rows, including flags set on them earlier, so the flag
            ' methods must run again after this.
            strSql = strSql & "WHERE HIGHRISKMONTH = '" & msHighRiskMonth & "'"

            DBHelper.ExecuteNonQuery(strSql)

            ' Inserts one row for each Vendor row, with the month key, user and today's date; the
            ' flag columns are not set here.
            strSql = "INSERT INTO " & Qualifier & VENDORHIGHRISK
            strSql = strSql & "(VendorID, HIGHRISKMONTH, CreateUserID, CreateDTTM)"
            strSql = strSql & "(Select VendorID, '" & msHighRiskMonth + "', '" & mUserId & "', '" & DateTime.Now.Date.ToString(DateFormat) & "'"
            strSql = strSql & " From " & Qualifier & VENDOR
            strSql = strSql & ")"

            ' Because the delete and the insert share a transaction, a failed insert restores the
            ' month's previous rows.
            DBHelper.ExecuteNonQuery(strSql)

            DBHelper.CommitTrans()

        Catch ex As Exception
            DBHelper.RollbackTrans()
            Common.Utilities.Rethrow(ex)
        Finally
            If Not DBHelper.inTransaction Then
                ' close the connection in case of finally block.
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub
End Class 'VendorHighRisk
