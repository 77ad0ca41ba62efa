' Recalculates peer group food item prices, saves peer groups and their food items with price
' history, and looks up a vendor's latest monitoring visit. RecalculateAllPeerPrices runs a fixed
' chain of SQL statements inside one DBHelper transaction. The chain computes averages from each
' qualifying vendor's latest price list, then max prices from those averages or from overrides,
' then the statewide group and, on end-of-day runs, a paid-amount-weighted max for over-50 groups,
' and finally a monthly history snapshot and the per-instrument-type prices read through
' V_AVGMAXPRICE. Each step reads what the previous one wrote, so the order cannot be changed
' freely. The save methods follow the same begin, commit or roll back pattern, and
' SavePeerGroupFoodItems defers the instrument-type price save to one call after its loop.
Imports WIC.Common
Imports WIC.Common.Enums
Imports WIC.Utilities
Imports DRALENIA.BPDS.DataAccess
Imports System.Text
Imports System.Collections.Generic
Imports WIC.Vendor.Mapping
Imports WIC.FoodInstruments
Imports WIC.FoodInstruments.Mapping
Imports WIC.PrineTix.Service.Merchant
Imports WIC.LocalCache
Imports WIC.Reporting

Partial Public Class VendorManager
  Inherits BusinessManagerBase

#Region "Peer Group"
  '**************************************************************************************
  '   recalculate the Average Peer prices and avg max prices
  '   the UpdateRecordCode indicating if a food item need to be updated
  '       U - Update
  '       H - Update but need history (optional)
  '       1 - price is recalculated from this point on ( not posted but calculated when displaying on GUI
  ' 9/12/2010
  '   Move code from EDIT change to overnight 
  ' 11/4/2013
  '   TFS 1299 EBT HCM VQS food package QualifyDate Error
  ' 3/28/2016
  '   [18229] [18224] Updates and History record changeDate to be 1st of next month
  ' 5/13/2016
  '   US [18705] Peer and Over 50 Peer A.
  ' 7/22/2018
  '   US [13735] Incorrect Dates for Price Ranges
  ' 6/5/2023
  '   User Story #151295 - Task #151996 Change "Food Instrument Status" batch process to run at 11:59 PM instead of 9:30 PM
  ' 08/23/2023
  '   Task 152654 – VQS Data Archive - UAT 2.0 - Altered "RecalculateAllPeerPrices" to calculate AveragePrice on
  '   PeerGroupFoodItem using the latest VendorPrice for Vendors.
  '*************************************************************************************************
  Public Sub RecalculateAllPeerPrices(Optional ByVal invokeFromEOD As Boolean = False)
    Dim sqlStatement As New StringBuilder
    Dim peerGroupFoodItemCriteria As New StringBuilder
    Dim PriceDate As String
    Dim x As System.Text.StringBuilder

    Dim sqlwr2 As System.Text.StringBuilder

    Dim sqlWrP0_1 As New System.Text.StringBuilder
    Dim sqlWrP0_2 As New System.Text.StringBuilder

    Dim strOver50Sql As New StringBuilder

    Try

      ' Every statement below, the reads included, runs in this one transaction, so a failure at
      ' any step rolls back all price, history and instrument-type updates together.
      Me.DBHelper.BeginTrans()

      'Update of AveragePrice for PeerGroupFoodItem where PeerGroup is in the table PeerGroup 
      sqlStatement.Append("UPDATE A " & vbCrLf)
      ' AVG over zero matching rows yields NULL, which ISNULL turns into 0. For example, two
      ' qualifying vendors with latest prices 2.00 and 3.00 give 2.50, and an item that no
      ' qualifying vendor prices gets 0.
      sqlStatement.Append("   SET A.AveragePrice = (SELECT ISNULL(AVG(vp.VendorPrice),0) AS AveragePrice " & vbCrLf)
      sqlStatement.Append("	                        FROM VendorPrice VP join VENDOR V on V.VENDORID = VP.VENDORID " & vbCrLf)
      ' MPD takes each vendor's most recent PriceListDate across all of its items, not per item. A
      ' vendor whose newest price list omits this item therefore contributes nothing to the
      ' average, even if an older list priced it.
      sqlStatement.Append("	                        JOIN (select distinct max(pricelistdate) as mpricedate, vendorid from vendorprice group by vendorid) MPD" & 
                          " ON MPD.VENDORID = VP.VENDORID AND MPD.MPRICEDATE = VP.PRICELISTDATE " & vbCrLf)
      ' Only price rows flagged IncludeInAvg = 'Y' count, and only for vendors whose CurrentStatus
      ' is 3 or 7.
      sqlStatement.Append("	                       WHERE VP.IncludeInAvg = 'Y' " & vbCrLf)
      sqlStatement.Append("		                     AND (V.CurrentStatus = '3' OR V.CurrentStatus = '7') " & vbCrLf)
      sqlStatement.Append("		                     AND V.PeerGroup = A.PeerGroup " & vbCrLf)
      sqlStatement.Append("                            AND VP.VendorId = V.VendorId " & vbCrLf)
      sqlStatement.Append("		                     AND VP.DistributionItemId=A.DistributionItemId), " & vbCrLf)
      ' Doubling single quotes keeps a user name that contains an apostrophe from ending the SQL
      ' string literal early.
      sqlStatement.Append("	    A.ModifyUserId = '" & Replace(DBHelper.User, "'", "''") & "'," & vbCrLf)
      sqlStatement.Append("       A.ModifyDTTM = GETDATE() " & vbCrLf)
      sqlStatement.Append("  FROM PeerGroupFoodItem AS A " & vbCrLf)
      ' Group '0' rows are left to the statewide step below, which averages vendors from every
      ' peer group.
      sqlStatement.Append(" WHERE PeerGroup <> '0' ")
      sqlStatement.Append(" AND A.DistributionItemID in ( Select DistributionItemID From FoodDistributionItem Where BaseFoodCategoryID <> '" & Enums.BaseFoodCategory.CashValue & "' )")
      ' ** check the distribution item id to see if it is cash valu the PeerGroupFoodItem is not create for cash value
      ' ** so data is not avilable in PeerGroupFoodItem for cash value and it cause the average price not correct

      DBHelper.ExecuteDataSet(sqlStatement.ToString)

      'Update of MaxPrice (in PeerGroupFoodItem table) for PeerGroup in table PeerGroup 
      peerGroupFoodItemCriteria.Append("UPDATE A " & vbCrLf)
      ' The override wins only when it is greater than zero; otherwise the average is marked up.
      ' With PercentOver 10 and AveragePrice 2.50 the result is 2.50 * (10/100 + 1) = 2.75, and
      ' with OverRidePrice 3.00 it is 3.30.
      peerGroupFoodItemCriteria.Append("   SET A.MaxPrice = (SELECT CASE WHEN(ISNULL(PeerGroupFoodItem.OverRidePrice, 0.00) > 0) " & vbCrLf)
      peerGroupFoodItemCriteria.Append("   	                        THEN CAST((ISNULL(PeerGroupFoodItem.OverRidePrice, 0.00) * ((CAST(ISNULL(PeerGroup.PercentOver, 0.00) AS DECIMAL(6,2)) / 100) + 1)) AS DECIMAL(6,2)) " & vbCrLf)
      ' Results are cast to DECIMAL(6,2), so they round to cents. Any value above 9999.99 raises
      ' an arithmetic overflow that rolls back the whole run.
      peerGroupFoodItemCriteria.Append("                              ELSE CAST((ISNULL(PeerGroupFoodItem.AveragePrice, 0.00) * ((CAST(ISNULL(PeerGroup.PercentOver, 0.00) AS DECIMAL(6,2)) / 100) + 1)) AS DECIMAL(6,2)) " & vbCrLf)
      peerGroupFoodItemCriteria.Append("                            END " & vbCrLf)
      peerGroupFoodItemCriteria.Append("		                FROM PeerGroupFoodItem, PeerGroup " & vbCrLf)
      peerGroupFoodItemCriteria.Append("                      WHERE PeerGroup.PeerGroup <> '0'  " & vbCrLf)
      ' The subquery joins PeerGroupFoodItem back to the row being updated, so it reads the
      ' AveragePrice that the previous statement just wrote. Running this before the average
      ' update would mark up stale averages.
      peerGroupFoodItemCriteria.Append("                        AND PeerGroup.PeerGroup = PeerGroupFoodItem.PeerGroup " & vbCrLf)
      peerGroupFoodItemCriteria.Append("                        AND PeerGroup.PeerGroup = A.PeerGroup " & vbCrLf)
      peerGroupFoodItemCriteria.Append("		                  AND PeerGroupFoodItem.DistributionItemId = A.DistributionItemId), " & vbCrLf)
      peerGroupFoodItemCriteria.Append("	     A.ModifyUserId = '" & Replace(DBHelper.User, "'", "''") & "', " & vbCrLf)
      peerGroupFoodItemCriteria.Append("       A.ModifyDTTM = GETDATE() " & vbCrLf)
      peerGroupFoodItemCriteria.Append("  FROM PeerGroupFoodItem AS A " & vbCrLf)
      peerGroupFoodItemCriteria.Append(" WHERE PeerGroup <> '0' ")
      peerGroupFoodItemCriteria.Append(" AND A.DistributionItemID in ( Select DistributionItemID From FoodDistributionItem Where BaseFoodCategoryID <> '" & Enums.BaseFoodCategory.CashValue & "' )")

      DBHelper.ExecuteDataSet(peerGroupFoodItemCriteria.ToString)

      'if using state wide pricing, recalculate Table B, PeerGroup with code 0 in peer group
      If BusinessRules.IsUseStateWidePricing() Then
        'Update of AveragePrice for PeerGroup with code 0 in PeerGroupFoodItem table
        sqlWrP0_1.Append("UPDATE A " & vbCrLf)
        ' Same as the per-group average but with no PeerGroup condition, so the statewide row
        ' averages the latest prices of qualifying vendors in all peer groups.
        sqlWrP0_1.Append("   SET A.AveragePrice = (SELECT ISNULL(AVG(vp.VendorPrice),0) AS AveragePrice " & vbCrLf)
        sqlWrP0_1.Append("	                        FROM VendorPrice VP join VENDOR V on V.VENDORID = VP.VENDORID " & vbCrLf)
        sqlWrP0_1.Append("	                        JOIN (select distinct max(pricelistdate) as mpricedate, vendorid from vendorprice group by vendorid) MPD" & 
                          " ON MPD.VENDORID = VP.VENDORID AND MPD.MPRICEDATE = VP.PRICELISTDATE " & vbCrLf)
        sqlWrP0_1.Append("	                       WHERE VP.IncludeInAvg = 'Y' " & vbCrLf)
        sqlWrP0_1.Append("		                     AND (V.CurrentStatus = '3' OR V.CurrentStatus = '7') " & vbCrLf)
        sqlWrP0_1.Append("                            AND VP.VendorId = V.VendorId " & vbCrLf)
        sqlWrP0_1.Append("		                     AND VP.DistributionItemId=A.DistributionItemId), " & vbCrLf)
        sqlWrP0_1.Append("	    A.ModifyUserId = '" & Replace(DBHelper.User, "'", "''") & "'," & vbCrLf)
        sqlWrP0_1.Append("       A.ModifyDTTM = GETDATE() " & vbCrLf)
        sqlWrP0_1.Append("  FROM PeerGroupFoodItem AS A " & vbCrLf)
        sqlWrP0_1.Append(" WHERE A.PeerGroup = '0' ")
        sqlWrP0_1.Append(" AND A.DistributionItemID in ( Select DistributionItemID From FoodDistributionItem Where BaseFoodCategoryID <> '" & Enums.BaseFoodCategory.CashValue & "' )")

        DBHelper.ExecuteDataSet(sqlWrP0_1.ToString)

        'Update of MaxPrice for PeerGroup with code 0 in PeerGroupFoodItem table
        sqlWrP0_2.Append("UPDATE B " & vbCrLf)
        ' Uses the PercentOver of peer group '0' itself and the statewide AveragePrice just
        ' computed, with the same override rule and DECIMAL(6,2) rounding as the per-group max.
        sqlWrP0_2.Append("   SET B.MaxPrice = (SELECT CASE WHEN(ISNULL(PeerGroupFoodItem.OverRidePrice, 0.00) > 0) " & vbCrLf)
        sqlWrP0_2.Append("                             	   THEN CAST((ISNULL(PeerGroupFoodItem.OverRidePrice, 0.00) * ((CAST(ISNULL(PeerGroup.PercentOver, 0.00) AS DECIMAL(6,2)) / 100) + 1)) AS DECIMAL(6,2)) " & vbCrLf)
        sqlWrP0_2.Append("                			       ELSE CAST((ISNULL(PeerGroupFoodItem.AveragePrice, 0.00) * ((CAST(ISNULL(PeerGroup.PercentOver, 0.00) AS DECIMAL(6,2)) / 100) + 1)) AS DECIMAL(6,2))  " & vbCrLf)
        sqlWrP0_2.Append("           		          END AS MaxPrice  " & vbCrLf)
        sqlWrP0_2.Append("                       FROM PeerGroupFoodItem, PeerGroup " & vbCrLf)
        sqlWrP0_2.Append("                      WHERE PeerGroup.PeerGroup = '0' " & vbCrLf)
        sqlWrP0_2.Append("                        AND PeerGroup.PeerGroup = PeerGroupFoodItem.PeerGroup  " & vbCrLf)
        sqlWrP0_2.Append("                        AND PeerGroupFoodItem.DistributionItemId = B.DistributionItemId), " & vbCrLf)
        sqlWrP0_2.Append("	    B.ModifyUserId = '" & Replace(DBHelper.User, "'", "''") & "', " & vbCrLf)
        sqlWrP0_2.Append("      B.ModifyDTTM = GETDATE()  " & vbCrLf)
        sqlWrP0_2.Append("  FROM PeerGroupFoodItem AS B  " & vbCrLf)
        sqlWrP0_2.Append(" WHERE PeerGroup = '0'  " & vbCrLf)
        sqlWrP0_2.Append(" AND B.DistributionItemID in ( Select DistributionItemID From FoodDistributionItem Where BaseFoodCategoryID <> '" & Enums.BaseFoodCategory.CashValue & "' )")

        DBHelper.ExecuteDataSet(sqlWrP0_2.ToString)
      End If

      'on EOD
      If invokeFromEOD AndAlso BusinessRules.GetUseCostContainmentOfOver50Vendors() Then

        ' retrieve Peer group over 50 vendors price change date and compare to current date
        Dim day As Integer = BusinessRules.GetDayToCalculateOver50VendorPrices()

        ' get current VendorPrices and group by PeerGroup with most recent from each vendor 
        If DoWeCalculateTheOver50VendorPricesToday(day) Then

          ' Totals PaidAmt per vendor in non-over-50 peer groups; these totals become the weights
          ' for the over-50 max prices below.
          strOver50Sql.Append("SELECT fi.VendorID, SUM(PaidAmt) as TotalPaid ")
          strOver50Sql.Append("  FROM FoodInstrument fi ")
          strOver50Sql.Append("  JOIN Vendor         v  ON fi.VendorID = v.VendorID")
          strOver50Sql.Append("  JOIN PeerGroup      pg ON v.PeerGroup = pg.PeerGroup")
          strOver50Sql.Append(" WHERE IsOver50 = 'N' ")
          ' DateDiff(Week, ...) counts week boundaries crossed, not seven-day periods, so the
          ' window reaches back at most twelve calendar-week boundaries from today.
          strOver50Sql.Append("   AND DateDiff(Week,PaidDate, GetDate()) <= 12 ")
          strOver50Sql.Append("   AND PaidDate != GetDate() ")
          strOver50Sql.Append("GROUP BY fi.VendorID")

          'retrieve redemption counts for vendors entered in VEN 201
          Dim ds As New DataSet
          ds = DBHelper.ExecuteDataSet(strOver50Sql.ToString)

          ' If no instruments were paid in the window, no over-50 max price is recalculated, and
          ' the max from the generic update above stays in place.
          If ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > 0 Then
            ' dvFI lets each vendor's paid total be found by RowFilter without another query.
            Dim dvFI As New DataView(ds.Tables(0))
            Dim dsOver50Vender As DataSet
            strOver50Sql.Length = 0
            ' Lists every pair of over-50 peer group and non-cash item that needs a weighted max.
            strOver50Sql.Append("SELECT DISTINCT pgfi.PeerGroup, DistributionItemID ")
            strOver50Sql.Append("  FROM PeerGroupFoodItem pgfi ")
            strOver50Sql.Append("  JOIN PeerGroup         pg   ON pgfi.PeerGroup = pg.PeerGroup ")
            strOver50Sql.Append(" WHERE IsOver50 = 'Y' ")
            strOver50Sql.Append("   AND pgfi.DistributionItemID IN ")
            strOver50Sql.Append("       (SELECT DistributionItemID ")
            strOver50Sql.Append("          FROM FoodDistributionItem ")
            strOver50Sql.Append("         WHERE BaseFoodCategoryID <> '" & Enums.BaseFoodCategory.CashValue & "' )")
            dsOver50Vender = DBHelper.ExecuteDataSet(strOver50Sql.ToString)

            If dsOver50Vender.Tables.Count > 0 AndAlso dsOver50Vender.Tables(0).Rows.Count > 0 Then
              Dim itemID, peerID As Integer
              Dim dsVendPrice As DataSet
              ' Each pair gets its own price query and its own UPDATE, so the cost grows with the
              ' number of over-50 groups times the number of items.
              For Each rowOver50 As DataRow In dsOver50Vender.Tables(0).Rows
                itemID = rowOver50.Item("DistributionItemID")
                peerID = rowOver50.Item("PeerGroup")

                strOver50Sql.Length = 0
                ' The query has no condition on peerID, so every over-50 group draws on the same
                ' pool of non-over-50 vendors; only the UPDATE target differs between groups.
                strOver50Sql.Append("SELECT vp.VendorID, VendorPrice ")
                strOver50Sql.Append("  FROM VendorPrice vp")
                strOver50Sql.Append("  JOIN Vendor      v  ON vp.VendorID = v.VendorID ")
                strOver50Sql.Append("  JOIN PeerGroup   pg ON v.PeerGroup = pg.PeerGroup ")
                strOver50Sql.Append(" WHERE IsOver50         = 'N' ")
                strOver50Sql.Append("   AND vp.IncludeInAvg  = 'Y' ")
                strOver50Sql.Append("   AND (v.CurrentStatus = '3' OR v.CurrentStatus = '7') ")
                strOver50Sql.Append("   AND PriceListDate = ")
                ' The correlated subquery picks each vendor's newest PriceListDate across all of
                ' its items. As in the average update, a vendor whose latest list lacks this item
                ' is left out.
                strOver50Sql.Append("       (SELECT max(PriceListDate) ")
                strOver50Sql.Append("          FROM VendorPrice InsideVP ")
                strOver50Sql.Append("         WHERE vp.VendorID = InsideVP.VendorID) ")
                strOver50Sql.Append("           AND DistributionItemID = " & itemID)

                dsVendPrice = DBHelper.ExecuteDataSet(strOver50Sql.ToString)

                If dsVendPrice.Tables.Count > 0 AndAlso dsVendPrice.Tables(0).Rows.Count > 0 Then
                  '  Added the Not Over 50 totalPaid
                  Dim decPeerGroupAmt As Decimal = 0.0
                  ' This first pass sums paid totals only over vendors that also have a price for
                  ' this item, so the weights computed next add up to 1. The paid query groups by
                  ' VendorID, so a filtered view holds at most one row.
                  For Each rowOther As DataRow In dsVendPrice.Tables(0).Rows
                    dvFI.RowFilter = "VendorID = " & rowOther.Item("VendorID")
                    If dvFI.Count = 1 Then decPeerGroupAmt += dvFI.Item(0).Item("TotalPaid")
                  Next

                  ' iterate though MaxPrice = AddUp( (curVendorPrice / curPeerGroupPaidAmount) * vendorDistributionItemPrice
                  Dim decMaxPriceOver50 As Decimal = 0.0
                  ' This second pass builds the weighted average. For example, vendor A paid 300
                  ' at price 2.00 and vendor B paid 100 at price 4.00: the total is 400, the
                  ' weights are 0.75 and 0.25, and the max is 1.50 + 1.00 = 2.50. A vendor with a
                  ' price but no paid row adds neither weight nor price.
                  For Each rowOVendorPrice As DataRow In dsVendPrice.Tables(0).Rows
                    dvFI.RowFilter = "VendorID = " & rowOVendorPrice.Item("VendorID")
                    '  Added the decPeerGroupAmt not equal to zero
                    If decPeerGroupAmt > 0.0 And dvFI.Count = 1 Then
                      Dim amtPaid As Decimal = dvFI.Item(0).Item("TotalPaid")
                      Dim vendID As String = dvFI.Item(0).Item("VendorID")
                      Dim percentPaid As Decimal = dvFI.Item(0).Item("TotalPaid") / decPeerGroupAmt
                      decMaxPriceOver50 += percentPaid * rowOVendorPrice.Item("VendorPrice")
                    End If
                  Next
                  ' The UPDATE runs even when decPeerGroupAmt is 0; then no term was added and
                  ' MaxPrice is set to 0. Either way it overwrites the max that the generic update
                  ' wrote for this over-50 group.
                  strOver50Sql.Length = 0
                  strOver50Sql.Append("UPDATE PeerGroupFoodItem ")
                  strOver50Sql.Append("   SET MaxPrice           = " & decMaxPriceOver50 & " ")
                  ' peerID and itemID are Integer values, so they are written into the SQL
                  ' unquoted.
                  strOver50Sql.Append(" WHERE Peergroup          = " & peerID & " ")
                  strOver50Sql.Append("   AND DistributionItemID = " & itemID)
                  DBHelper.ExecuteNonQuery(strOver50Sql.ToString)
                End If
              Next
            End If
          End If
        End If
      End If

      ' load log table with records before to be updated
      ' track who is changing data 
      Dim monthNumber As String = If(Len(CStr(Month(Now()))) = 1, "0" & Month(Now()), CStr(Month(Now())))
      ' PriceDate is the last day of the current month at midnight, in yyyyMMdd form. DateSerial
      ' with month + 1 and day 0 rolls back to the last day of this month (28, 29, 30 or 31), so
      ' the day part is always two digits. The month needs padding, so month 3 becomes "03".
      PriceDate = Year(Now()) & monthNumber & Day(DateSerial(Year(Now()), Month(Now()) + 1, 0)) & " 00:00:00"

      ' History rows for this run come from the statement that InsertFIHistorySql builds with this
      ' PriceDate. The UPDATE below finds them again by ChangeDtTime = PriceDate, so both must use
      ' the same string.
      DBHelper.ExecuteNonQuery(InsertFIHistorySql(PriceDate, DBHelper.User, Nothing))

      sqlwr2 = New System.Text.StringBuilder
      ' create a table contains avg and max price for peerGroup, distributionitem 
      ' then update PeerGroupFoodItemHistory from view and add the avg and max price
      sqlwr2.Append("UPDATE H " & vbCrLf)
      ' Copies the final values from PeerGroupFoodItem, after all the price updates above, into
      ' the matching history rows. ISNULL stores 0 in place of NULL prices and quantities, while
      ' FoodBasket is copied as is.
      sqlwr2.Append("   SET H.AveragePrice = ISNULL(A.AveragePrice,0), " & vbCrLf)
      sqlwr2.Append("	     H.MaxPrice=ISNULL(A.MaxPrice,0), " & vbCrLf)
      sqlwr2.Append("       H.OverridePrice=ISNULL(A.OverridePrice,0), " & vbCrLf)
      sqlwr2.Append("       H.FoodBasketQty = ISNULL(A.FoodBasketQty,0), " & vbCrLf)
      sqlwr2.Append("       H.FoodBasket = A.FoodBasket, " & vbCrLf)
      sqlwr2.Append("       H.ModifyUserId='" & Replace(DBHelper.User, "'", "''") & "'," & vbCrLf)
      sqlwr2.Append("       H.ModifyDTTM = getdate() " & vbCrLf)
      sqlwr2.Append("  FROM PeerGroupFoodItemHistory AS H, " & vbCrLf)
      sqlwr2.Append("       PeerGroupFoodItem A " & vbCrLf)
      sqlwr2.Append(" WHERE H.PeerGroup = A.PeerGroup " & vbCrLf)
      sqlwr2.Append("   AND H.DistributionItemId = A.DistributionItemId " & vbCrLf)
      ' Every run in the same month targets the same ChangeDtTime value, so such runs update the
      ' same history rows.
      sqlwr2.Append("   AND H.ChangeDtTime = '" & PriceDate & "' " & vbCrLf)

      DBHelper.ExecuteNonQuery(sqlwr2.ToString)

      'update PeerGroupFoodInstTypePrice with avg and max price
      x = New System.Text.StringBuilder
      ' Only PeerGroupFoodInstTypePrice rows that already exist and have a matching V_AVGMAXPRICE
      ' row are updated. No rows are inserted here, which is why SavePeerGroup creates one
      ' zero-priced row per instrument type.
      x.Append("UPDATE P " & vbCrLf)
      x.Append("   SET P.AvgPrice = ISNULL(A.AveragePrice,0), " & vbCrLf)
      x.Append("	     P.Price=ISNULL(A.MaxPrice,0), " & vbCrLf)
      ' EffectivePriceDate is today's date, written as yyyy-MM-ddT00:00:00.
      x.Append("       P.EffectivePriceDate = '" & Now().ToString("yyyy-MM-dd'T00:00:00'", System.Globalization.CultureInfo.InvariantCulture) & "'," & vbCrLf)
      x.Append("       P.ModifyUserId='" & Replace(DBHelper.User, "'", "''") & "'," & vbCrLf)
      x.Append("       P.ModifyDTTM = getdate() " & vbCrLf)
      x.Append("  FROM PeerGroupFoodInstTypePrice AS P " & vbCrLf)
      ' With cost containment on, the join below limits this update to non-over-50 groups, and the
      ' next statement handles the over-50 groups with a different effective date. With it off,
      ' every joined group gets today's date.
      x.Append("	     JOIN V_AVGMAXPRICE AS A ON P.PeerGroup=A.PeerGroup AND P.FoodInstrumentType=A.FoodInstrumentType " & vbCrLf)

      ' add join to Peergroup was not Over 50 Vendor
      If BusinessRules.GetUseCostContainmentOfOver50Vendors() Then
        x.Append("      JOIN PeerGroup as PG ON P.PeerGroup = PG.PeerGroup AND IsOver50 = 'N'")
      End If

      DBHelper.ExecuteNonQuery(x.ToString)

      ' get most recent effective date of over50 peer max price
      ' update the over50 peers in PeerGroupFoodInstTypePrice      
      If BusinessRules.GetUseCostContainmentOfOver50Vendors() Then
        Dim conn As New StringBuilder
        conn.Append("UPDATE P " & vbCrLf)
        conn.Append("   SET P.AvgPrice = ISNULL(A.AveragePrice,0), " & vbCrLf)
        conn.Append("	     P.Price=ISNULL(A.MaxPrice,0), " & vbCrLf)
        ' Over-50 groups get their effective date from DetermineEffectiveDateOfOver50Prices
        ' instead of today, formatted the same way with the invariant culture.
        conn.Append("       P.EffectivePriceDate = '" & DetermineEffectiveDateOfOver50Prices().ToString("yyyy-MM-dd'T00:00:00'", System.Globalization.CultureInfo.InvariantCulture) & "'," & vbCrLf)
        conn.Append("       P.ModifyUserId='" & Replace(DBHelper.User, "'", "''") & "'," & vbCrLf)
        conn.Append("       P.ModifyDTTM = getdate() " & vbCrLf)
        conn.Append("  FROM PeerGroupFoodInstTypePrice AS P " & vbCrLf)
        conn.Append("	    JOIN V_AVGMAXPRICE AS A ON P.PeerGroup=A.PeerGroup AND P.FoodInstrumentType=A.FoodInstrumentType " & vbCrLf)
        conn.Append("      JOIN PeerGroup as PG ON P.PeerGroup = PG.PeerGroup AND IsOver50 = 'Y'")

        DBHelper.ExecuteNonQuery(conn.ToString)
      End If

      ' Commits only after every step above has succeeded.
      Me.DBHelper.CommitTrans()

    Catch exp As System.Exception
      ' Rolling back undoes every earlier statement of the run, including those that succeeded,
      ' before the exception goes to the caller.
      Me.DBHelper.RollbackTrans()
      Throw exp
    Finally
      ' The connection is closed only when DBHelper reports no open transaction and the connection
      ' is still open.
      If (DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = System.Data.ConnectionState.Open) Then DBHelper.DatabaseConnection.Close()
    End Try

  End Sub

  ''' *****************************************************************************
  ''' ' <summary>
  ''' Save Peer Group 
  ''' </summary>
  ''' <param name="peerGroup">BO</param>
  ''' <returns>BO</returns>
  ''' <remarks>
  ''' ' Modifications: 07/11/2011 TFS468/469
  ''' </remarks>
  ''' ********************************************************************************  
  Public Function SavePeerGroup(ByVal peerGroup As PeerGroup) As PeerGroup

    Try

      ' need this to detect if Creating or Updating 
      Dim isCreating As Boolean = peerGroup.IsNew()

      Dim peerGroupFoodItem As PeerGroupFoodItem
      Dim peerGroupFoodItemHistory As PeerGroupFoodItemHistory
      Dim peerGroupFoodItems As New PeerGroupFoodItems

      ' The peer group and, for a new group, all of its dependent rows are written in one
      ' transaction, so a failure leaves no partly created group.
      Me.DBHelper.BeginTrans()

      Me.DBHelper.Save(peerGroup)

      If isCreating Then
        ' create peer food item with default of 1 for the basket
        Dim fooddistributionItems As New FooddistributionItems
        ' The search passes no filters, so one food item row is created for every distribution
        ' item the mapping returns.
        Me.DBHelper.Search(FoodDistributionItemMapping.GetMappings(), fooddistributionItems)

        For Each fooddistributionItem As FoodDistributionItem In fooddistributionItems
          peerGroupFoodItem = New PeerGroupFoodItem
          With peerGroupFoodItem
            .DistributionItemId = fooddistributionItem.DistributionItemId
            .FoodBasketQuantity = 1
            ' Items are linked by PeerGroupCode, the same code that RecalculateAllPeerPrices joins
            ' on.
            .PeerGroupId = peerGroup.PeerGroupCode
          End With
          peerGroupFoodItems.Add(peerGroupFoodItem)
        Next

        Me.DBHelper.Save(peerGroupFoodItems)

        'Update history 
        For Each fooddistributionItem As FoodDistributionItem In fooddistributionItems
          ' One history row per distribution item records the new group's starting state, with the
          ' current time as ChangedTime.
          peerGroupFoodItemHistory = New PeerGroupFoodItemHistory
          With peerGroupFoodItemHistory
            .ChangedTime = Now.ToString("yyyyMMdd H:mm:ss")
            .DistributionItemId = fooddistributionItem.DistributionItemId
            .PeerGroupCode = peerGroup.PeerGroupCode
          End With

          Me.DBHelper.Save(peerGroupFoodItemHistory)
        Next

        'Add all default food instruments into PeerGroupFoodInstTypePrice per WIC-311
        Dim allFoodInstrumentTypes As New FoodInstrumentTypes
        Dim foodInstTypPrice As PeerGroupFoodInstrumentPriceItem
        Dim peerGroupFoodInstPriceItems As New PeerGroupFoodInstrumentPriceItems

        Me.DBHelper.Search(FoodInstrumentTypeMapping.GetMappings(), allFoodInstrumentTypes)

        For Each foodinsttype As FoodInstrumentType In allFoodInstrumentTypes
          foodInstTypPrice = New PeerGroupFoodInstrumentPriceItem
          With foodInstTypPrice
            .FoodInstrumentTypeCode = foodinsttype.FoodInstrumentTypeCode
            .PeerGroupCode = peerGroup.PeerGroupCode
            ' Prices start at 0 and are filled in later by RecalculateAllPeerPrices, whose UPDATE
            ' only touches rows that already exist.
            .AveragePrice = 0
            .MaxPrice = 0
          End With
          peerGroupFoodInstPriceItems.Add(foodInstTypPrice)
        Next

        Me.DBHelper.Save(peerGroupFoodInstPriceItems)

      End If

      Me.DBHelper.CommitTrans()

      ' Returns the same object that was passed in, after it has been saved.
      Return peerGroup

    Catch ex As Exception
      Me.DBHelper.RollbackTrans()
      Throw ex
    Finally
      If (Me.DBHelper.inTransaction = False AndAlso Me.DBHelper.DatabaseConnection.State = ConnectionState.Open) Then Me.DBHelper.DatabaseConnection.Close()
    End Try

  End Function

  ''' *****************************************************************************
  ''' ' <summary>
  ''' Save Peer Group Food Item 
  ''' </summary>
  ''' <param name="peerGroupFoodItem">BO</param>
  ''' <returns>BO</returns>
  ''' <remarks>
  ''' ' Modifications:
  ''' ********************************************************************************  
  Public Function SavePeerGroupFoodItem(ByVal isAverage As Boolean, ByVal peerGroupFoodItem As PeerGroupFoodItem, Optional ByVal SavePeerGroupFoodInstPrice As Boolean = True) As PeerGroupFoodItem

    Try

      Dim newPeerGroupFoodItem As PeerGroupFoodItem
      Dim peerGroupFoodItemHistory As PeerGroupFoodItemHistory

      Me.DBHelper.BeginTrans()

      ' A fresh object keyed by PeerGroupId and DistributionItemId is loaded from the database.
      ' Fields not copied below, such as AveragePrice and MaxPrice, therefore keep their stored
      ' values rather than whatever the caller's object holds.
      newPeerGroupFoodItem = New PeerGroupFoodItem
      With newPeerGroupFoodItem
        .PeerGroupId = peerGroupFoodItem.PeerGroupId
        .DistributionItemId = peerGroupFoodItem.DistributionItemId
      End With

      DBHelper.Load(newPeerGroupFoodItem)

      ' modify the editable fields 
      With newPeerGroupFoodItem
        ' Only the basket quantity, the basket flag and the override price are taken from the
        ' caller.
        .FoodBasketQuantity = peerGroupFoodItem.FoodBasketQuantity
        .IsInFoodBasket = peerGroupFoodItem.IsInFoodBasket
        .OverridePrice = peerGroupFoodItem.OverridePrice

      End With

      Me.DBHelper.Save(newPeerGroupFoodItem)

      ' When isAverage is False, the edit is saved without a max price recalculation, an
      ' instrument-type price save or a history row.
      If isAverage Then
        Dim peerGroup As New PeerGroup
        peerGroup.PeerGroupCode = peerGroupFoodItem.PeerGroupId
        ' Loaded only to read PercentOver. Val reads its leading number and CType rounds it to an
        ' Integer, so "10.5" becomes 10 under banker's rounding and "12.7" becomes 13.
        DBHelper.Load(peerGroup)

        ' get max price based on percent over or Over Ride value 
        peerGroupFoodItem = SetMaxPrice(CType(Val(peerGroup.PercentOver), Integer), newPeerGroupFoodItem)

        ' save peer group food inst price only when saving the peer group from this function 
        If SavePeerGroupFoodInstPrice Then Me.SavePeerGroupFoodInstrumentPrice()

        ' save history for this change 
        peerGroupFoodItemHistory = New PeerGroupFoodItemHistory

        ' The history row is a snapshot of newPeerGroupFoodItem, including its AveragePrice and
        ' MaxPrice, stamped with the current time in yyyyMMdd HH:mm:ss form.
        With peerGroupFoodItemHistory
          .AveragePrice = newPeerGroupFoodItem.AveragePrice
          .ChangedTime = Now.ToString("yyyyMMdd HH:mm:ss")
          .DistributionItemId = newPeerGroupFoodItem.DistributionItemId
          .FoodBasketQuantity = newPeerGroupFoodItem.FoodBasketQuantity
          .IsInFoodBasket = newPeerGroupFoodItem.IsInFoodBasket
          .MaxPrice = newPeerGroupFoodItem.MaxPrice
          ' Val turns the override into a number for the history row.
          .OverridePrice = Val(newPeerGroupFoodItem.OverridePrice)
          .PeerGroupCode = newPeerGroupFoodItem.PeerGroupId
          .UpdateRecordCode = newPeerGroupFoodItem.UpdateRecordCode
        End With

        Me.DBHelper.Save(peerGroupFoodItemHistory)

      End If

      Me.DBHelper.CommitTrans()

      ' Returns the reloaded and updated object, not the one passed in.
      Return newPeerGroupFoodItem

    Catch ex As Exception
      Me.DBHelper.RollbackTrans()
      Throw ex
    Finally
      If (Me.DBHelper.inTransaction = False AndAlso Me.DBHelper.DatabaseConnection.State = ConnectionState.Open) Then Me.DBHelper.DatabaseConnection.Close()
    End Try

  End Function

  ''' *****************************************************************************
  ''' ' <summary>
  ''' Save Peer Group Food Item Collection 
  ''' </summary>
  ''' <param name="peerGroupFoodItems">BO list</param>
  ''' <returns>BO list</returns>
  ''' <remarks>
  ''' ' Modifications:
  ''' ********************************************************************************  
  Public Function SavePeerGroupFoodItems(ByVal isAverage As Boolean, ByVal peerGroupFoodItems As PeerGroupFoodItems) As PeerGroupFoodItems

    Try

      ' Passing False stops each item from saving instrument-type prices, so the single call after
      ' the loop does it once for the whole batch. Each item goes through the transaction that
      ' SavePeerGroupFoodItem opens for itself; this method opens none around the loop, so items
      ' before a failing one have already passed their own CommitTrans.
      For Each peerGroupFoodItem As PeerGroupFoodItem In peerGroupFoodItems
        SavePeerGroupFoodItem(isAverage, peerGroupFoodItem, False)
      Next

      ' This call runs whatever the value of isAverage, even though per-item saves only reach the
      ' instrument-type save when isAverage is True.
      SavePeerGroupFoodInstrumentPrice()

      Return peerGroupFoodItems

    Catch ex As Exception
      Throw ex
    End Try

  End Function
#End Region

#Region "Monitoring Visit"

  ''' *****************************************************************************
  ''' ' <summary>
  ''' Get Latest Monitoring Visit By Vendor Id
  ''' </summary>
  ''' <param name="vendorId"></param>
  ''' <returns>MonitoringVisit BO</returns>
  ''' <remarks>
  ''' ' Modifications:
  ''' ********************************************************************************  
  Public Function GetLatestMonitoringVisit(vendorId As String) As MonitoringVisit
    Dim visits As New MonitoringVisits
    Dim filters As Filters

    Try

      filters = New Filters
      ' Only visits for this vendor are fetched; the latest one is chosen in memory.
      filters.Add(New [Filter]("VendorId", OperatorType.Equal, vendorId), ComparerType.And)

      DBHelper.Search(MonitoringVisitMapping.GetMappings(), visits, filters)

      If visits.Count > 0 Then
        ' Sorting by VisitDate in descending order puts the newest visit at index 0.
        visits.Sort("VisitDate", SortDirection.Descending)
        Return visits(0)
      Else
        ' With no visits, a new empty MonitoringVisit is returned rather than Nothing.
        Return New MonitoringVisit
      End If

    Catch ex As Exception
      Throw ex
    Finally
      ' The return value is already taken when Finally runs, so clearing these locals does not
      ' affect the visit handed back.
      visits = Nothing
      filters = Nothing
      If (Me.DBHelper.inTransaction = False AndAlso Me.DBHelper.DatabaseConnection.State = ConnectionState.Open) Then Me.DBHelper.DatabaseConnection.Close()
    End Try

  End Function

#End Region

End Class
