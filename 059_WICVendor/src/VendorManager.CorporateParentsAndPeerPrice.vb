' Writes monitoring visits and their reasons, interviewed reps, violations, abuses and monitored
' areas as follow-up activities, looks up corporate parents, wholesalers and peer-group food
' basket items, and recomputes peer-group average and maximum food prices along with history rows.
' Every method works through DBHelper and its shared transaction and connection state. The two
' writing methods open a transaction, commit on success, and roll back and rethrow on any
' exception. Each method's Finally closes the connection only when no transaction is open, so a
' call made inside a caller's transaction leaves the connection to that caller.
' RecalculatePeerPrice ends by calling GetFoodBasketItems after it commits, and
' SaveMonitoringVisitFollowup relies on helpers such as SaveFollowupActivity, SaveViolations and
' SaveRelationship running inside its transaction.
Imports System.Text
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Vendor.Mapping
Imports WIC.Common
Imports WIC.Utilities
Imports Wic.LocalCache

Partial Public Class VendorManager
    Inherits BusinessManagerBase

    ''' <summary>
    ''' Saves a monitoring visit as a follow-up activity of type MonitoringVisit and returns that
    ''' follow-up. A visit with MonitoringVisitId 0 is inserted and linked under parentId, and any
    ''' other id updates the stored visit in place. In both paths the visit and its reasons, reps
    ''' and areas are keyed by the follow-up's FollowUpActivityId, so the visit and its follow-up
    ''' share one id.
    ''' </summary>
    Public Function SaveMonitoringVisitFollowup(ByVal startDate As DateTime, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal eventId As Integer, ByVal NotUsed_followupIds As String, ByVal monitoringVisit As MonitoringVisit) As FollowupActivity

        Dim fa As New FollowupActivity
        Dim largeList As New FollowupActivities
        Dim sanctionPoints As Integer = 0
        ' The transaction opens before the Try. Every insert and update below is committed
        ' together at the end of whichever branch runs, or rolled back in the Catch.
        DBHelper.BeginTrans()
        Try
            With fa
                .VendorId = monitoringVisit.VendorId
                .StartDate = startDate
                .Type = FollowupActivitiesTypeEnum.MonitoringVisit

                ' Sanction points are summed over all violations, and each violation takes
                ' startDate as its occurrence date. For example, violations worth 2 and 3 points
                ' give the follow-up 5. With no violations, SanctionPoints keeps the new object's
                ' default.
                If monitoringVisit.Violations.Count > 0 Then
                    For Each visitViolation As Violation In monitoringVisit.Violations
                        sanctionPoints += visitViolation.SanctionPoints
                        visitViolation.OccurredDate = startDate
                    Next
                    .SanctionPoints = sanctionPoints
                End If

                .CreateUserId = monitoringVisit.CreateUserId
                .ModifyUserId = monitoringVisit.ModifyUserId

            End With

            'Check if new monitoring visit object
            If monitoringVisit.MonitoringVisitId = 0 Then

                'Insert FollowupActivity
                SaveFollowupActivity(fa)

                'Insert MonitoringVisit
                monitoringVisit.MonitoringVisitId = fa.FollowUpActivityId
                ' SaveFollowupActivity must run first because the visit takes the follow-up's new
                ' FollowUpActivityId as its own key. The reasons, reps, violations and areas below
                ' all point at that id.
                DBHelper.Save(monitoringVisit)

                'Insert MonitoringVisitReason
                For Each reasonForVisit As MonitoringVisitReason In monitoringVisit.ReasonsForVisit
                    reasonForVisit.MonitoringVisitId = fa.FollowUpActivityId
                Next
                DBHelper.Save(monitoringVisit.ReasonsForVisit)

                'Insert InterviewedRep
                For Each repInterviewed As InterviewedRep In monitoringVisit.RepsInterviewed
                    repInterviewed.MonitoringVisitId = fa.FollowUpActivityId
                Next
                DBHelper.Save(monitoringVisit.RepsInterviewed)

                'Insert Violations
                If monitoringVisit.Violations.Count > 0 Then
                    ' Violations are saved only when there are any, and the returned list seeds
                    ' largeList, which collects the follow-ups created for this visit. With no
                    ' violations, largeList stays the empty collection made at the start.
                    largeList = SaveViolations(startDate, fa.FollowUpActivityId, False, monitoringVisit.Violations, True)
                End If

                'Create MOCs for abuse
                If monitoringVisit.Abuses.Count > 0 Then
                    Dim areaList As New MonitorAreas
                    Dim rd As New LocalReferenceData
                    rd.GetData(LocalReferenceData.TableEnum.MonitorArea, Mapping.MonitorAreaMapping.GetMappings, areaList, Nothing, False)

                    For Each visitAbuse As Abuse In monitoringVisit.Abuses
                        ' Only abuses not yet stored (AbuseId 0) that name a monitor area get a
                        ' follow-up. MonitorAreaID must be numeric text because it goes through
                        ' CInt. The abuse's AbuseId, as it stands after SaveAbuseNoted, is
                        ' recorded on the matching area.
                        If visitAbuse.AbuseId = 0 AndAlso Not String.IsNullOrEmpty(visitAbuse.MonitorAreaID) Then
                            Dim newAbuseMoc As FollowupActivity = SaveAbuseNoted(startDate, fa.FollowUpActivityId, False, visitAbuse)
                            If newAbuseMoc IsNot Nothing Then
                                largeList.Add(newAbuseMoc)
                                monitoringVisit.AreasMonitored.SaveAbuseID(CInt(visitAbuse.MonitorAreaID), visitAbuse.AbuseId)
                            End If
                        End If
                    Next
                End If

                Dim fifollowupRelationships As FollowupRelationships
                Dim FoodInstrumentMoc2155 As FollowupActivity
                Dim tempViolation As Violation
                ' The violation follow-ups created above are found again through the stored
                ' relationships whose parent is this visit. A child of type ViolationFound is
                ' looked up as a violation with the same id, and its ViolationId is written onto
                ' the area for its ViolationTypeCode. Children that are missing or of another type
                ' are skipped.
                fifollowupRelationships = GetFollowupRelationships(fa.FollowUpActivityId)
                For Each fifollowupRelationship As FollowupRelationship In fifollowupRelationships
                    FoodInstrumentMoc2155 = GetFollowupActivity(fifollowupRelationship.ChildFollowupActivityId)
                    If Not FoodInstrumentMoc2155 Is Nothing Then
                        If FoodInstrumentMoc2155.Type = FollowupActivitiesTypeEnum.ViolationFound Then
                            tempViolation = GetViolation(fifollowupRelationship.ChildFollowupActivityId)
                            If Not tempViolation Is Nothing Then
                                monitoringVisit.AreasMonitored.SaveViolationID(tempViolation.ViolationTypeCode, tempViolation.ViolationId)
                            End If
                        End If
                    End If
                Next

                ' Areas are saved only after every violation and abuse id has been stamped on
                ' them, so one save persists the visit id and those links together.
                For Each area As MonitoringArea In monitoringVisit.AreasMonitored
                    area.MonitoringVisitId = fa.FollowUpActivityId
                Next
                ' Save Monitoring Area Records  
                DBHelper.Save(monitoringVisit.AreasMonitored)
                '******** End of Monitoring Visit creation.

                'create Event Follow up for New Visit
                SaveRelationship(parentId, fa.FollowUpActivityId, isEvent)
                ' SaveRelationship ties the new follow-up under parentId, as an event when isEvent
                ' is True. The follow-ups gathered in largeList are then attached to the returned
                ' object before the commit.
                fa.FollowupActivities = largeList

                DBHelper.CommitTrans()
            Else
                'Update Monitoring Visit
                fa.FollowUpActivityId = monitoringVisit.MonitoringVisitId
                ' In the update path fa is never saved. It only carries the existing id and the
                ' follow-ups created below back to the caller.
                fa.FollowupActivities = largeList

                ' fa is new (saving it would insert a second follow-up), so the stored one is updated.
                Dim storedFollowup As New FollowupActivity
                storedFollowup.FollowUpActivityId = fa.FollowUpActivityId
                ' Load fills the stored follow-up by its id, so only StartDate changes. The type
                ' and summed sanction points set on fa above are not written in this path;
                ' per-violation points are synced further down.
                DBHelper.Load(storedFollowup)
                storedFollowup.StartDate = startDate
                SaveFollowupActivityWithUserIDFix(storedFollowup)
                ' As in the insert path, the visit, its reasons and its reps are saved with their
                ' ids set to the follow-up id.
                monitoringVisit.MonitoringVisitId = fa.FollowUpActivityId
                DBHelper.Save(monitoringVisit)

                ' Save Reasons For Visit  (KI 9228)
                For Each reasonForVisit As MonitoringVisitReason In monitoringVisit.ReasonsForVisit
                    reasonForVisit.MonitoringVisitId = fa.FollowUpActivityId
                Next
                DBHelper.Save(monitoringVisit.ReasonsForVisit)

                ' Save InterviewedReps (KI 9228)
                For Each repInterviewed As InterviewedRep In monitoringVisit.RepsInterviewed
                    repInterviewed.MonitoringVisitId = fa.FollowUpActivityId
                Next
                DBHelper.Save(monitoringVisit.RepsInterviewed)

                'Create Followup Activities for New Violations and update existing Violations and Sanction point for existing Violations
                Dim returnedViolations As Violations
                returnedViolations = GetViolations(fa.FollowUpActivityId, True)
                For Each visitViolation As Violation In monitoringVisit.Violations
                    Dim createdMOC2155 As FollowupActivity = Nothing
                    ' A violation that GetViolation cannot find by its ViolationId is new. It gets
                    ' a follow-up through SaveViolation, and that follow-up's id is recorded on
                    ' the area for its type code. An existing violation is saved as it is, and its
                    ' follow-up is fetched using the violation's own id.
                    Dim updatedMOC2155 As Violation = GetViolation(visitViolation.ViolationId)
                    If updatedMOC2155 Is Nothing Then 'A MOC2155 is a Violation on the data level
                        createdMOC2155 = SaveViolation(startDate, fa.FollowUpActivityId, False, visitViolation, String.Empty, 0, False)
                        If createdMOC2155 IsNot Nothing Then
                            fa.FollowupActivities.Add(createdMOC2155)
                            monitoringVisit.AreasMonitored.SaveViolationID(visitViolation.ViolationTypeCode, createdMOC2155.FollowUpActivityId)
                        End If
                    Else
                        DBHelper.Save(visitViolation)
                        'update sanction point for user changed violation
                        Dim repViolation As FollowupActivity = GetFollowupActivity(updatedMOC2155.ViolationId)
                        ' The follow-up is rewritten only when its stored points differ from the
                        ' violation's. For example, stored 2 and edited 4 leads to one save with
                        ' 4, while equal points cause no write.
                        If (repViolation IsNot Nothing) AndAlso (repViolation.SanctionPoints <> visitViolation.SanctionPoints) Then
                            repViolation.SanctionPoints = visitViolation.SanctionPoints
                            SaveFollowupActivityWithUserIDFix(repViolation)
                        End If
                    End If
                Next


                'Noob fix to clear out violation NonFI id
                For Each ma As MonitoringArea In monitoringVisit.AreasMonitored
                    ' An area whose ViolationFound flag is cleared but which still holds a
                    ' ViolationId has that follow-up deleted and its id reset to 0. This must
                    ' happen before the areas are saved below, so the saved area no longer links
                    ' the deleted follow-up.
                    If Not ma.ViolationFound AndAlso ma.ViolationId > 0 Then
                        DeleteEventFollowup(ma.ViolationId, False, False, monitoringVisit.MonitoringVisitId)
                        ma.ViolationId = 0
                    End If
                Next

                ' code to Create and Update MOC2155 for abuse after the user add the violations in mulit violation control or deleted 

                If monitoringVisit.Abuses.Count > 0 Then
                    Dim areaList As New MonitorAreas
                    Dim rd As New LocalReferenceData
                    rd.GetData(LocalReferenceData.TableEnum.MonitorArea, Mapping.MonitorAreaMapping.GetMappings, areaList, Nothing, False)


                    For Each visitAbuse As Abuse In monitoringVisit.Abuses
                        ' Same rule as the insert path: only unsaved abuses with an area get a new
                        ' follow-up, which is added to largeList and recorded on its area.
                        If visitAbuse.AbuseId = 0 AndAlso Not String.IsNullOrEmpty(visitAbuse.MonitorAreaID) Then
                            Dim newAbuseMoc As FollowupActivity = SaveAbuseNoted(startDate, fa.FollowUpActivityId, False, visitAbuse)
                            If newAbuseMoc IsNot Nothing Then
                                largeList.Add(newAbuseMoc)
                                monitoringVisit.AreasMonitored.SaveAbuseID(CInt(visitAbuse.MonitorAreaID), visitAbuse.AbuseId)
                            End If
                        End If

                    Next

                End If

                'Noob fix to clear out abuse followup id
                For Each ma As MonitoringArea In monitoringVisit.AreasMonitored
                    ' Mirrors the violation cleanup. An area with IsAbuseNoted cleared but a
                    ' non-zero AbuseId has that follow-up deleted and the id zeroed before the
                    ' areas are saved.
                    If Not ma.IsAbuseNoted AndAlso ma.AbuseId > 0 Then
                        DeleteEventFollowup(ma.AbuseId, False, False, monitoringVisit.MonitoringVisitId)
                        ma.AbuseId = 0
                    End If
                Next

                'Update MonitoringAreas
                DBHelper.Save(monitoringVisit.AreasMonitored)

                DBHelper.CommitTrans()

            End If

            Return fa

        Catch ex As Exception
            ' Any failure in either branch, including one inside the helper saves, rolls back the
            ' whole visit before the exception reaches the caller.
            DBHelper.RollbackTrans()
            Throw ex

        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try

    End Function

    ''' <summary>
    ''' Returns the first corporate parent whose CorporateParentId equals the argument, with its
    ''' addresses and contacts loaded through SystemManager under "CorpPrnt" and the id as text.
    ''' Returns Nothing when no row matches.
    ''' </summary>
    Public Function GetCorporateParent(ByVal corporateparentId As Integer) As CorporateParent
        Dim filterList As New Filters
        Dim parentList As New CorporateParents
        Try
            filterList.Add(New Filter("CorporateParentId", OperatorType.NotSet, corporateparentId), ComparerType.Equals)
            DBHelper.Search(CorporateParentMapping.GetMappings, parentList, filterList)

            If parentList.Count > 0 Then
                Dim sm As New SystemManager
                parentList(0).AddressesAndContacts = sm.GetAddressesAndContactsDataSet("CorpPrnt", CStr(corporateparentId))
                Return parentList(0)
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Throw ex
        Finally
            filterList = Nothing
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' Loads every corporate parent with the given HeadquarterId and fills each one's addresses and
    ''' contacts with one SystemManager call per parent. An empty result returns Nothing rather than
    ''' an empty collection, so callers must test for Nothing.
    ''' </summary>
    Public Function GetCorporateParentsByHeadquartersID(ByVal headquartersId As String) As CorporateParents
        Dim filterList As New Filters
        Dim parentList As New CorporateParents
        Try
            filterList.Add(New Filter("HeadquarterId", OperatorType.NotSet, headquartersId), ComparerType.Equals)
            DBHelper.Search(CorporateParentMapping.GetMappings, parentList, filterList)

            If parentList.Count > 0 Then
                Dim sm As New SystemManager
                For i As Integer = 0 To parentList.Count - 1
                    parentList(i).AddressesAndContacts = sm.GetAddressesAndContactsDataSet("CorpPrnt", CStr(parentList(i).CorporateParentId))
                Next
                Return parentList
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Throw ex
        Finally
            filterList = Nothing
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' Returns all food basket items of the peer group. Unlike the lookups around it, no match
    ''' gives an empty collection, not Nothing.
    ''' </summary>
    Public Function GetFoodBasketItems(ByVal peerGroupId As Integer) As FoodBasketItems
        Try
            Dim filterList As New Filters
            Dim foodItems As New FoodBasketItems
            filterList.Add(New Filter("PeerGroupId", OperatorType.NotSet, peerGroupId), ComparerType.Equals)
            DBHelper.Search(FoodBasketItemMapping.GetMappings, foodItems, filterList)

            Return foodItems
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' Returns the first wholesaler with the given id, or Nothing when none matches.
    ''' </summary>
    Public Function GetWholesaler(ByVal WholesalerId As Integer) As Wholesaler
        Dim filterList As New Filters
        Dim wholesalerList As New Wholesalers
        Try
            filterList.Add(New Filter("WholesalerId", OperatorType.NotSet, WholesalerId), ComparerType.Equals)
            DBHelper.Search(WholesalerMapping.GetMappings, wholesalerList, filterList)
            If wholesalerList.Count > 0 Then
                Return wholesalerList(0)
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Throw ex
        Finally
            filterList = Nothing
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' Recomputes, in one transaction, the average and maximum peer prices of a peer group's food
    ''' items. It then writes a history snapshot stamped with the last day of the current month and
    ''' returns the group's food basket items, read after the commit.
    ''' </summary>
    Public Function RecalculatePeerPrice(ByVal overridePercent As Integer, ByVal peerGroupCode As String) As FoodBasketItems
        Dim sqlUpdateAvgPPrices As New StringBuilder
        Dim sqlUpdateMaxPPrices As New StringBuilder
        Dim peerMonth As String
        Dim Output As FoodBasketItems
        Dim sqlUpdateHistory As New StringBuilder

        Try
            DBHelper.BeginTrans()

            ' The code is placed directly into the SQL text below and later converted with CType
            ' to Integer, so anything but a non-empty run of digits is rejected before any
            ' statement runs. For example, "12" passes, while "12A" and "" throw
            ' ArgumentException. The Catch then rolls back the transaction already begun.
            If String.IsNullOrEmpty(peerGroupCode) OrElse peerGroupCode.Any(Function(c) c < "0"c OrElse c > "9"c) Then
                Throw New ArgumentException("The peer group code must be numeric.", "peerGroupCode")
            End If
            ' Single quotes in the user name are doubled so the name stays inside the quoted SQL
            ' literal it is placed in.
            Dim modifyUser As String = Replace(DBHelper.User, "'", "''")

            sqlUpdateAvgPPrices.Append("UPDATE A " & vbCrLf)
            ' Each item's average uses only each vendor's latest price list; the MPD join keeps
            ' prices whose PriceListDate equals that vendor's maximum. It also requires
            ' IncludeInAvg 'Y', vendor CurrentStatus '3' or '7', and vendors in this peer group.
            ' With no qualifying price, ISNULL sets AveragePrice to 0.
            sqlUpdateAvgPPrices.Append("   SET A.AveragePrice = (SELECT ISNULL(AVG(vp.VendorPrice),0) AS AveragePrice " & vbCrLf)
            sqlUpdateAvgPPrices.Append("	                        FROM VendorPrice VP join VENDOR V on V.VENDORID = VP.VENDORID " & vbCrLf)
            sqlUpdateAvgPPrices.Append("	                        JOIN (select distinct max(pricelistdate) as mpricedate, vendorid from vendorpricelist group by vendorid) MPD ON MPD.VENDORID = VP.VENDORID AND MPD.MPRICEDATE = VP.PRICELISTDATE " & vbCrLf)
            sqlUpdateAvgPPrices.Append("	                       WHERE VP.IncludeInAvg = 'Y' " & vbCrLf)
            sqlUpdateAvgPPrices.Append("		                     AND (V.CurrentStatus = '3' OR V.CurrentStatus = '7') " & vbCrLf)
            sqlUpdateAvgPPrices.Append("		                     AND V.PeerGroup = A.PeerGroup " & vbCrLf)
            sqlUpdateAvgPPrices.Append("                            AND VP.VendorId = V.VendorId " & vbCrLf)
            sqlUpdateAvgPPrices.Append("		                     AND VP.DistributionItemId=A.DistributionItemId and v.vendorid in (select vendorid from vendor where peergroup='" & peerGroupCode & "')), " & vbCrLf)
            sqlUpdateAvgPPrices.Append("	    A.ModifyUserId = '" & modifyUser & "'," & vbCrLf)
            sqlUpdateAvgPPrices.Append("       A.ModifyDTTM = GETDATE() " & vbCrLf)
            sqlUpdateAvgPPrices.Append("  FROM PeerGroupFoodItem AS A " & vbCrLf)
            sqlUpdateAvgPPrices.Append(" WHERE PeerGroup = " & peerGroupCode)

            DBHelper.ExecuteDataSet(sqlUpdateAvgPPrices.ToString)

            ' Task 245 begin update Max Peer Price
            sqlUpdateMaxPPrices.Append("UPDATE A " & vbCrLf)
            ' MaxPrice is the override price raised by PercentOver percent when the override is
            ' above 0, otherwise the average raised by that percent, cast to DECIMAL(6,2). For
            ' example, override 2.00 with PercentOver 10 gives 2.20, and no override with average
            ' 1.50 gives 1.65. This must follow the average update because it reads AveragePrice
            ' from the table.
            sqlUpdateMaxPPrices.Append("   SET A.MaxPrice = (SELECT CASE WHEN(ISNULL(PeerGroupFoodItem.OverRidePrice, 0.00) > 0) " & vbCrLf)
            sqlUpdateMaxPPrices.Append("   	                        THEN CAST((ISNULL(PeerGroupFoodItem.OverRidePrice, 0.00) * ((CAST(PeerGroup.PercentOver AS DECIMAL(6,2)) / 100) + 1)) AS DECIMAL(6,2)) " & vbCrLf)
            sqlUpdateMaxPPrices.Append("                              ELSE CAST((ISNULL(PeerGroupFoodItem.AveragePrice, 0.00) * ((CAST(PeerGroup.PercentOver AS DECIMAL(6,2)) / 100) + 1)) AS DECIMAL(6,2)) " & vbCrLf)
            sqlUpdateMaxPPrices.Append("                            END " & vbCrLf)
            sqlUpdateMaxPPrices.Append("		                FROM PeerGroupFoodItem, PeerGroup " & vbCrLf)
            sqlUpdateMaxPPrices.Append("                      WHERE PeerGroup.PeerGroup = PeerGroupFoodItem.PeerGroup " & vbCrLf)
            sqlUpdateMaxPPrices.Append("                        AND PeerGroup.PeerGroup = A.PeerGroup " & vbCrLf)
            sqlUpdateMaxPPrices.Append("		                  AND PeerGroupFoodItem.DistributionItemId = A.DistributionItemId), " & vbCrLf)
            sqlUpdateMaxPPrices.Append("	     A.ModifyUserId = '" & modifyUser & "'," & vbCrLf)
            sqlUpdateMaxPPrices.Append("       A.ModifyDTTM = GETDATE() " & vbCrLf)
            sqlUpdateMaxPPrices.Append("  FROM PeerGroupFoodItem AS A " & vbCrLf)
            sqlUpdateMaxPPrices.Append(" WHERE PeerGroup = " & peerGroupCode)

            DBHelper.ExecuteDataSet(sqlUpdateMaxPPrices.ToString)

            ' Pads the month to two digits: month 4 gives "04", month 11 stays "11".
            If Len(CStr(DateAndTime.Month(Now))) = 1 Then
                peerMonth = "0" & CStr(DateAndTime.Month(Now))
            Else
                peerMonth = CStr(DateAndTime.Month(Now))
            End If

            ' Day 0 of the next month in DateSerial is the last day of the current month, so in
            ' April the stamp is the year followed by "0430 00:00:00". In December, month 13 rolls
            ' into January of the next year, and day 0 gives the 31st.
            Dim PeerDate As String = CStr(DateAndTime.Year(Now)) & peerMonth & CStr(DateAndTime.Day(DateSerial(DateAndTime.Year(Now), DateAndTime.Month(Now) + 1, 0))) & " 00:00:00"

            ' PeerDate is passed to InsertFIHistorySql here and reused below as the ChangeDtTime
            ' filter of the history update.
            DBHelper.ExecuteNonQuery(InsertFIHistorySql(PeerDate, DBHelper.User, peerGroupCode))

            ' Update the History with the final results
            Dim recalHExists As Object

            recalHExists = DBHelper.ExecuteScalar("SELECT Max(ChangeDtTime) FROM PeerGroupFoodItemHistory")
            If IsDBNull(recalHExists) Then
                recalHExists = "19000101 00:00:00"
            Else
                recalHExists = CType(recalHExists, Object)
            End If

            ' Copies the recalculated prices, quantity and basket from PeerGroupFoodItem onto this
            ' group's history rows whose ChangeDtTime equals PeerDate, matching items by
            ' DistributionItemId. Nulls become 0, except FoodBasket, which is copied as it is.
            sqlUpdateHistory.Append("UPDATE H " & vbCrLf)
            sqlUpdateHistory.Append("   SET H.AveragePrice = ISNULL(A.AveragePrice,0), " & vbCrLf)
            sqlUpdateHistory.Append("	     H.MaxPrice=ISNULL(A.MaxPrice,0), " & vbCrLf)
            sqlUpdateHistory.Append("       H.OverridePrice=ISNULL(A.OverridePrice,0), " & vbCrLf)
            sqlUpdateHistory.Append("       H.FoodBasketQty = ISNULL(A.FoodBasketQty,0), " & vbCrLf)
            sqlUpdateHistory.Append("       H.FoodBasket = A.FoodBasket, " & vbCrLf)
            sqlUpdateHistory.Append("       H.ModifyUserId='" & modifyUser & "'," & vbCrLf)
            sqlUpdateHistory.Append("       H.ModifyDTTM = getdate() " & vbCrLf)
            sqlUpdateHistory.Append("  FROM PeerGroupFoodItemHistory AS H, " & vbCrLf)
            sqlUpdateHistory.Append("       PeerGroupFoodItem A " & vbCrLf)
            sqlUpdateHistory.Append(" WHERE H.PeerGroup = " & peerGroupCode & " " & vbCrLf)
            sqlUpdateHistory.Append("   AND H.DistributionItemId = A.DistributionItemId " & vbCrLf)
            sqlUpdateHistory.Append("   AND H.PeerGroup = A.PeerGroup " & vbCrLf)
            sqlUpdateHistory.Append("   AND H.ChangeDtTime = '" & PeerDate & "' " & vbCrLf)

            DBHelper.ExecuteNonQuery(sqlUpdateHistory.ToString)

            ' The Save History process automatically populates the clculated peer price from the EXCHANGE_RATE table - Save History process
            SavePeerGroupFoodInstrumentPrice()

            ' The commit comes before the final read, so GetFoodBasketItems returns the committed
            ' prices.
            DBHelper.CommitTrans()

            ' The digits-only check above is what lets CType turn the code into the peer group id.
            Output = GetFoodBasketItems(CType(peerGroupCode, Integer))

            Return Output

        Catch ex As Exception
            ' Any failure, including the validation error, rolls back all price and history
            ' updates before the exception is rethrown.
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

End Class
