' Data-access helpers for the vendor manager. They save store hours and peer-group food items, and
' read relationship, probation, monitoring, violation, redemption, owner and note records. Another
' group removes the rows tied to one distribution item from several tables. Reads build a Filters
' list of AND-joined conditions and pass it, with a mapping, to DBHelper.Search, which fills a
' typed collection; other steps send SQL text through ExecuteNonQuery or ExecuteScalar. Every
' method shares the DBHelper connection and ends in a Finally block that closes it only when no
' transaction is open, so a caller inside a transaction keeps one connection across several of
' these calls.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Security
Imports WIC.Vendor.Mapping
Imports System.Text
Imports WIC.Common
Imports WIC.FoodInstruments.Mapping
Imports WIC.FoodInstruments

Partial Public Class VendorManager
    Inherits WIC.Common.BusinessManagerBase

    ''' <summary>
    ''' Persists the given store hours through DBHelper.Save and hands back the same object instance
    ''' it was given.
    ''' </summary>
    Private Function SaveStoreHours(ByVal storeHours As StoreHoursItem) As StoreHoursItem

        Try
            DBHelper.Save(storeHours)
        Catch ex As Exception
            Throw ex
        Finally
            ' The connection is closed only outside a transaction; inside one it has to stay open
            ' so later calls in the same unit of work can reuse it, and closing it here would cut
            ' that work short.
            If DBHelper.inTransaction = False AndAlso _
               DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return storeHours
    End Function

    ''' <summary>
    ''' Finds the event-relationship rows linking one event to one follow-up activity. Both filters
    ''' are joined with AND, so a row must match both ids, and an empty collection comes back when
    ''' none does.
    ''' </summary>
    Private Function GetEventRelationship(ByVal eventId As Integer, ByVal selectedId As Integer) As EventRelationships

        Dim tempEventData As New EventRelationships

        Try
            Dim eventFilters As New Filters
            eventFilters.Add(New Filter("EventId", OperatorType.Equal, eventId), ComparerType.And_)
            ' The second condition narrows the event's relationships to the selected follow-up
            ' activity only.
            eventFilters.Add(New Filter("FollowupActivityId", OperatorType.Equal, selectedId), ComparerType.And_)
            DBHelper.Search(EventRelationshipMapping.GetMappings, tempEventData, eventFilters)
        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False AndAlso _
               DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return tempEventData
    End Function
    ''' <summary>
    ''' Matches eventId against ParentFollowupActivityId and selectedId against
    ''' ChildFollowupActivityId. It returns only the rows linking exactly that parent and child, or
    ''' an empty collection.
    ''' </summary>
    Private Function GetFollowupRelation(ByVal eventId As Integer, ByVal selectedId As Integer) As FollowupRelationships

        Dim tempFollowupData As New FollowupRelationships

        Try
            Dim folowupFilters As New Filters
            folowupFilters.Add(New Filter("ParentFollowupActivityId", OperatorType.Equal, eventId), ComparerType.And_)
            folowupFilters.Add(New Filter("ChildFollowupActivityId", OperatorType.Equal, selectedId), ComparerType.And_)
            DBHelper.Search(FollowupRelationshipMapping.GetMappings, tempFollowupData, folowupFilters)

        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False AndAlso _
               DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return tempFollowupData
    End Function

    ''' <summary>
    ''' Loads every probation reason for one probation id. The Return sits inside Try, yet the
    ''' Finally block still runs before control leaves, closing the connection when no transaction
    ''' is open.
    ''' </summary>
    Private Function GetProbationReasons(ByVal probationId As Integer) As ProbationReasons
        Dim tempReasonsList As New ProbationReasons
        Try
            Dim filters As New Filters
            filters.Add(New Filter("ProbationId", OperatorType.Equal, probationId), ComparerType.And_)
            DBHelper.Search(ProbationReasonMapping.GetMappings(), tempReasonsList, filters)
            Return tempReasonsList
        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False AndAlso _
            DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Returns all monitoring areas recorded for one monitoring visit, filtered on
    ''' MonitoringVisitId alone.
    ''' </summary>
    Private Function GetMonitoringAreas(ByVal monitoringVisitId As Integer) As MonitoringAreas
        Dim tempAreaList As New MonitoringAreas
        Try
            Dim filters As New Filters
            filters.Add(New Filter("MonitoringVisitId", OperatorType.Equal, monitoringVisitId), ComparerType.And_)
            DBHelper.Search(MonitoringAreaMapping.GetMappings(), tempAreaList, filters)
            Return tempAreaList
        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False AndAlso _
            DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Same single-filter lookup as the areas query, here filling the representatives recorded for
    ''' the visit.
    ''' </summary>
    Private Function GetInterviewedReps(ByVal monitoringVisitId As Integer) As InterviewedReps
        Dim tempRepList As New InterviewedReps
        Dim filters As New Filters
        Try

            filters.Add(New Filter("MonitoringVisitId", OperatorType.Equal, monitoringVisitId), ComparerType.And_)
            DBHelper.Search(InterviewedRepMapping.GetMappings(), tempRepList, filters)
            Return tempRepList
        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False AndAlso _
            DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Fills the reasons attached to one monitoring visit, again filtered only by
    ''' MonitoringVisitId.
    ''' </summary>
    Private Function GetMonitoringVisitReasons(ByVal monitoringVisitId As Integer) As MonitoringVisitReasons
        Dim tempReasonList As New MonitoringVisitReasons
        Dim filters As New Filters
        Try

            filters.Add(New Filter("MonitoringVisitId", OperatorType.Equal, monitoringVisitId), ComparerType.And_)
            DBHelper.Search(MonitoringVisitReasonMapping.GetMappings(), tempReasonList, filters)
            Return tempReasonList
        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False AndAlso _
            DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Sets Max price of Peergroupfood instrument based 
    ''' </summary>
    ''' <param name="percentOver">percentage over</param>
    ''' <param name="peerGroupFoodItem">peerGroupFoodItem</param>
    Private Function SetMaxPrice(ByVal percentOver As Integer, ByVal peerGroupFoodItem As PeerGroupFoodItem) As PeerGroupFoodItem
        Try
            ' The / operator on Integers yields a Double in Visual Basic. So percentOver 10
            ' becomes 0.1 before the Decimal conversion, instead of 0 as integer division would
            ' give.
            Dim dPercentOver = CType(percentOver / 100, Decimal)

            ' Turns the percentage into a multiplier. percentOver 10 gives 1.1, percentOver 0
            ' gives 1 so the max equals the base price, and a negative percentOver gives a factor
            ' below 1.
            dPercentOver = dPercentOver + 1

            ' set max price
            If peerGroupFoodItem.OverridePrice > 0 Then
                ' An override above zero takes precedence over the average. With override 2.50 and
                ' multiplier 1.1, MaxPrice becomes 2.75 whatever the average is.
                peerGroupFoodItem.MaxPrice = CType(peerGroupFoodItem.OverridePrice * dPercentOver, Decimal)
            ElseIf peerGroupFoodItem.AveragePrice > 0 Then
                ' The average is used only when there is no positive override. When neither price
                ' is above zero, MaxPrice keeps the value it already had.
                peerGroupFoodItem.MaxPrice = CType(peerGroupFoodItem.AveragePrice * dPercentOver, Decimal)
            End If

            ' The item is saved in every case, including when neither branch changed MaxPrice.
            DBHelper.Save(peerGroupFoodItem)

            Return peerGroupFoodItem

        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False AndAlso _
               DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Updated PeerGroupFoodInstrumentPrice table 
    ''' </summary>
    Private Sub SavePeerGroupFoodInstrumentPrice()
        Try
            ' Builds one set-based UPDATE that copies average and max prices from the
            ' V_AVGMAXPRICE view into PeerGroupFoodInstTypePrice. Only rows whose PeerGroup and
            ' FoodInstrumentType match a view row are touched.
            Dim strSQL As New Text.StringBuilder()

            strSQL.Append("UPDATE P " + vbNewLine)
            ' ISNULL stores 0 rather than NULL when the view has a matching row but no computed
            ' value.
            strSQL.Append("   SET P.AvgPrice = ISNULL(A.AveragePrice,0), " + vbNewLine)
            strSQL.Append(vbTab & "    P.Price=ISNULL(A.MaxPrice,0), " + vbNewLine)
            ' Single quotes in the user name are doubled so the name stays one SQL string literal;
            ' for example ab'c is written as ab''c.
            strSQL.Append("       P.ModifyUserId='" & Replace(DBHelper.User, "'", "''") & "'," & vbNewLine)
            ' getdate() stamps the database server's clock, not the application machine's.
            strSQL.Append("       P.ModifyDTTM = getdate() " + vbNewLine)
            strSQL.Append("  FROM PeerGroupFoodInstTypePrice AS P " + vbNewLine)
            strSQL.Append(vbTab & "    JOIN V_AVGMAXPRICE AS A ON P.PeerGroup=A.PeerGroup AND P.FoodInstrumentType=A.FoodInstrumentType " + vbNewLine)

            ' The statement runs once, so every matching row is updated by that one execution
            ' rather than item by item.
            DBHelper.ExecuteNonQuery(strSQL.ToString)

        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False AndAlso _
               DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    Private Function GetMaxVendorPriceListDate(ByVal vendorId As String) As Date
        Try
            ' MAX over no rows yields NULL, which arrives as DBNull. In that case the method
            ' returns today's date instead of converting the value to Date.
            If Not IsDBNull(DBHelper.ExecuteScalar("Select Max(PriceListDate) from vendorprice where vendorid='" & Replace(vendorId, "'", "''") & "'")) Then
                ' The same query is sent a second time to read the value; the vendor id has its
                ' quotes doubled in both copies.
                Dim returnDate As Date = DBHelper.ExecuteScalar("Select Max(PriceListDate) from vendorprice where vendorid='" & Replace(vendorId, "'", "''") & "'")
                Return returnDate
            Else
                ' DateTime.Today carries a midnight time part, so it compares as the start of the
                ' current day.
                Return DateTime.Today
            End If
        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False AndAlso _
               DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Counts purchase sizes for a distribution item by loading every matching row and returning
    ''' the collection's Count, which is 0 when none exist.
    ''' </summary>
    Private Function GetItemPurchaseSizesCount(ByVal foodDistributionItemId As Integer) As Integer
        Try
            Dim Filters As New Filters
            Dim itemPurchaseSizes As New ItemPurchaseSizes

            Filters.Add(New Filter("DistributionItemId", OperatorType.Equal, foodDistributionItemId), ComparerType.And_)

            DBHelper.Search(ItemPurchaseSizeMapping.GetMappings, itemPurchaseSizes, Filters)

            Return itemPurchaseSizes.Count

        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False AndAlso _
               DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Removes every history row for the distribution item. ExecuteNonQuery's affected-row count is
    ''' discarded, so an item with no history raises no error.
    ''' </summary>
    Private Sub DeletePeerGroupFoodItemHistories(ByVal foodDistributionItemId As Integer)
        Try
            ' The Integer id is concatenated into the SQL text, where it appears as a plain
            ' numeric literal.
            DBHelper.ExecuteNonQuery("Delete  from PeerGroupFoodItemHistory where DistributionItemId = " & foodDistributionItemId)
        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False AndAlso _
               DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every PeerGroupFoodItem row carrying this DistributionItemId; matching no rows is
    ''' not an error.
    ''' </summary>
    Private Sub DeletePeerGroupFoodItems(ByVal foodDistributionItemId As Integer)
        Try
            DBHelper.ExecuteNonQuery("Delete from PeerGroupFoodItem where DistributionItemId=" & foodDistributionItemId)
        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False AndAlso _
               DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Clears the item's rows from rebateagreementitemrx with a single statement keyed on
    ''' DistributionItemId.
    ''' </summary>
    Private Sub DeleteRebateAgreementItems(ByVal foodDistributionItemId As Integer)
        Try
            DBHelper.ExecuteNonQuery("Delete from rebateagreementitemrx where DistributionItemId=" & foodDistributionItemId)
        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False AndAlso _
               DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Removes the item's FoodInstrumentItem rows. Each delete helper here runs exactly one
    ''' statement, so the caller decides which tables are cleared and in which order.
    ''' </summary>
    Private Sub DeleteFoodInstrumentItem(ByVal foodDistributionItemId As Integer)
        Try
            DBHelper.ExecuteNonQuery("Delete from FoodInstrumentItem where DistributionItemId=" & foodDistributionItemId)
        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False AndAlso _
               DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Deletes all purchase-size rows for the item; after this call GetItemPurchaseSizesCount
    ''' returns 0 for the same id.
    ''' </summary>
    Private Sub DeleteItemPurchaseSize(ByVal foodDistributionItemId As Integer)
        Try
            DBHelper.ExecuteNonQuery("Delete from ITEMPURCHASESIZE where DistributionItemId=" & foodDistributionItemId)
        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False AndAlso _
               DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Removes the item's rows from FoodInstrumentTypeItem, whatever food instrument types they
    ''' point to.
    ''' </summary>
    Private Sub DeleteFoodInstrumentTypeItem(ByVal foodDistributionItemId As Integer)
        Try
            DBHelper.ExecuteNonQuery("Delete from FoodInstrumentTypeItem where DistributionItemId=" & foodDistributionItemId)
        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False AndAlso _
               DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every vendor price recorded for the item, across all vendors, since only
    ''' DistributionItemId is in the WHERE clause.
    ''' </summary>
    Private Sub DeleteVendorPrice(ByVal foodDistributionItemId As Integer)
        Try
            DBHelper.ExecuteNonQuery("Delete from VendorPrice where DistributionItemId=" & foodDistributionItemId)
        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False AndAlso _
               DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Same statement as DeletePeerGroupFoodItems: all PeerGroupFoodItem rows for the item are
    ''' removed.
    ''' </summary>
    Private Sub DeletePeerGroupFoodItem(ByVal foodDistributionItemId As Integer)
        Try
            DBHelper.ExecuteNonQuery("Delete from PeerGroupFoodItem where DistributionItemId=" & foodDistributionItemId)
        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False AndAlso _
               DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Removes the item's PeerGroupFoodItemHistory rows, matching the statement in
    ''' DeletePeerGroupFoodItemHistories.
    ''' </summary>
    Private Sub DeletePeerGroupFoodItemHistory(ByVal foodDistributionItemId As Integer)
        Try
            DBHelper.ExecuteNonQuery("Delete from PeerGroupFoodItemHistory where DistributionItemId=" & foodDistributionItemId)
        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False AndAlso _
               DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    Private Function GetAllVendorIds() As Vendors_App
        Try
            Dim vendors As New Vendors_App
            ' Search is called without filters, so the collection holds one entry for every row
            ' that VendorIdMapping reads.
            DBHelper.Search(VendorIdMapping.GetMappings, vendors)
            Return vendors
        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False AndAlso _
            DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function


    Private Function CountVendors() As Integer
        Try
            ' count(vendorid) counts rows with a non-null vendorid and a currentstatus of 3 or 7.
            ' The scalar is converted to Integer, giving 0 when none qualify.
            Return CType(DBHelper.ExecuteScalar("select count(vendorid) from vendor where currentstatus in (3,7)"), Integer)
        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False AndAlso _
            DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    Private Function GetAllPeerGroupIds() As PeerGroups
        Try
            Dim groups As New PeerGroups
            ' No filter is passed, so every peer group that PeerGroupIdMapping reads is returned.
            DBHelper.Search(PeerGroupIdMapping.GetMappings, groups)
            Return groups

        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False AndAlso _
            DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' The only public method in this set. It returns every violation whose VendorId equals the
    ''' given string, or an empty collection.
    ''' </summary>
    Public Function GetViolationsForVendor(ByVal vendorid As String) As Violations
        Try
            Dim filters As New Filters
            Dim violations As New Violations
            filters.Add(New Filter("VendorId", OperatorType.Equal, vendorid), ComparerType.And_)
            DBHelper.Search(ViolationMapping.GetMappings(), violations, filters)

            Return violations

        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False AndAlso _
            DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    Private Function GetVendorProfileRedemptions(ByVal vendorId As String, _
    ByVal startDate As Date, _
    ByVal endDate As Date) As VendorProfileRedemptionListItems
        Dim filters As New Filters
        Try
            Dim redemptions As New VendorProfileRedemptionListItems

            filters.Add(New Filter("VendorId", OperatorType.Equal, vendorId), ComparerType.And_)
            ' The date range is half-open: CreateDate must be at or after startDate and before
            ' endDate. A redemption stamped exactly at endDate is left out, so passing the day
            ' after the last wanted day covers that whole day.
            filters.Add(New Filter("CreateDate", OperatorType.GreaterThanOrEqual, startDate), ComparerType.And_)
            filters.Add(New Filter("CreateDate", OperatorType.LessThan, endDate), ComparerType.And_)
            DBHelper.Search(VendorProfileRedemptionListItemMapping.GetMappings(), redemptions, filters)

            Return redemptions
        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            If DBHelper.inTransaction = False AndAlso _
            DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Get all owner items related to the particular vendor
    ''' </summary>
    Private Function GetVendorOwnerListItems(ByVal vendorId As String, _
        ByVal startDate As Date, _
        ByVal endDate As Date) As VendorOwnerListItems

        Dim filters As New Filters
        Try
            Dim owners As New VendorOwnerListItems

            ' Owners are selected by vendor id alone.
            filters.Add(New Filter("VendorId", OperatorType.Equal, vendorId), ComparerType.And_)

            DBHelper.Search(VendorOwnerListItemMapping.GetMappings(), owners, filters)


            Return owners
        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            If DBHelper.inTransaction = False AndAlso _
            DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    Private Function GetVendorProfileNotes(ByVal vendorId As String, _
        ByVal startDate As Date, _
        ByVal endDate As Date) As VendorNotes
        Dim filters As New Filters
        Try
            Dim notes As New VendorNotes

            filters.Add(New Filter("VendorId", OperatorType.Equal, vendorId), ComparerType.And_)
            ' Both ends of the range are widened by a day. For startDate day 10 and endDate day
            ' 20, the filter keeps notes whose CreateDate runs from day 9 up to, but not
            ' including, day 21.
            filters.Add(New Filter("CreateDate", OperatorType.GreaterThanOrEqual, startDate.AddDays(-1)), ComparerType.And_)
            filters.Add(New Filter("CreateDate", OperatorType.LessThan, endDate.AddDays(+1)), ComparerType.And_)
            DBHelper.Search(VendorNoteMapping.GetMappings(), notes, filters)

            Return notes
        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            If DBHelper.inTransaction = False AndAlso _
            DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Snapshots a vendor's current details under one follow-up activity. Each section of
    ''' vendorInfo is copied into its App-prefixed counterpart, stamped with followUpActivityId and
    ''' saved as a new record.
    ''' </summary>
    Private Sub CopyVendorInfoToActivity(ByVal vendorInfo As VendorInfo, _
        ByVal followUpActivityId As Integer)
        Try
            With DBHelper
                Dim newVendor As AppVendor
                ' Each section is skipped when it is Nothing. The vendor goes through
                ' SaveVendor_App, while the remaining records use DBHelper.Save directly.
                If Not vendorInfo.Vendor Is Nothing Then
                    newVendor = New AppVendor
                    newVendor.Copy(vendorInfo.Vendor)
                    newVendor.FollowUpActivityId = followUpActivityId
                    SaveVendor_App(newVendor)
                End If
                If Not vendorInfo.Owners Is Nothing Then
                    Dim newOwner As AppOwner
                    ' A fresh AppOwner is created on each pass, so every owner is saved from its
                    ' own object and none is reused.
                    For Each owner As Owner In vendorInfo.Owners
                        newOwner = New AppOwner
                        newOwner.Copy(owner)
                        newOwner.FollowUpActivityId = followUpActivityId
                        DBHelper.Save(newOwner)
                    Next
                End If
                If Not vendorInfo.VendorClinics Is Nothing Then
                    Dim newVendorClinicAsso As AppVendorClinicAssocation
                    ' Clinic associations follow the same copy, stamp and save pattern, one new
                    ' record per association.
                    For Each vendorClinic As VendorClinicAssociation In vendorInfo.VendorClinics
                        newVendorClinicAsso = New AppVendorClinicAssocation
                        newVendorClinicAsso.Copy(vendorClinic)
                        newVendorClinicAsso.FollowUpActivityId = followUpActivityId
                        DBHelper.Save(newVendorClinicAsso)
                    Next
                End If
                ' Store hours are a single object rather than a list, so at most one record is
                ' copied.
                If Not vendorInfo.StoreHours Is Nothing Then
                    Dim newStoreHours As New AppStoreHours
                    newStoreHours.Copy(vendorInfo.StoreHours)
                    newStoreHours.FollowUpActivityId = followUpActivityId
                    DBHelper.Save(newStoreHours)
                End If
                If Not vendorInfo.OtherWicProgramsServedListItems Is Nothing Then
                    Dim newOtherWicProgramServeds As AppOtherWicProgramServed
                    ' Each program served elsewhere becomes its own AppOtherWicProgramServed tied
                    ' to the activity.
                    For Each OtherWicProgramsServedListItem As OtherWicProgramsServedListItem In vendorInfo.OtherWicProgramsServedListItems
                        newOtherWicProgramServeds = New AppOtherWicProgramServed
                        newOtherWicProgramServeds.Copy(OtherWicProgramsServedListItem)
                        newOtherWicProgramServeds.FollowUpActivityId = followUpActivityId
                        DBHelper.Save(newOtherWicProgramServeds)
                    Next
                End If
                If Not vendorInfo.VendorAgencies Is Nothing Then
                    Dim newVendorAgency As AppVendorAgency
                    For Each vendorAgency As VendorAgency In vendorInfo.VendorAgencies
                        newVendorAgency = New AppVendorAgency
                        newVendorAgency.Copy(vendorAgency)
                        newVendorAgency.FollowUpActivityId = followUpActivityId
                        DBHelper.Save(newVendorAgency)
                    Next
                End If
                Dim newOtherQuestionNote As AppOtherQuestion
                Dim otherQuestionNotes As New OtherQuestions
                Dim otherQuestionNotesFilters As New Filters
                ' Unlike the sections above, the survey answers are read from the database by the
                ' vendor's id, so this step needs vendorInfo.Vendor to be set.
                otherQuestionNotesFilters.Add(New Filter("VendorId", OperatorType.Equal, vendorInfo.Vendor.VendorId), ComparerType.And_)
                DBHelper.Search(OtherQuestionMapping.GetMappings, otherQuestionNotes, otherQuestionNotesFilters)
                For Each otherQuestionNote As OtherQuestion In otherQuestionNotes
                    newOtherQuestionNote = New AppOtherQuestion
                    ' The answer is rebuilt field by field: only VendorId, Response and the two
                    ' Vqs ids are carried over, along with the new activity id.
                    With newOtherQuestionNote
                        .VendorId = otherQuestionNote.VendorId
                        .FollowUpActivityId = followUpActivityId
                        .Response = otherQuestionNote.Response
                        .VqsQuestionId = otherQuestionNote.VqsQuestionId
                        .VqsSurveyId = otherQuestionNote.VqsSurveyId
                    End With
                    ' Saves happen one at a time in the order above, so an exception stops the
                    ' remaining copies and is rethrown to the caller.
                    DBHelper.Save(newOtherQuestionNote)
                Next
            End With
        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False AndAlso _
            DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub
End Class
