' Reads and writes WIC vendor records for food price lists, clinic associations, reinstatement,
' waiting lists, events, follow-up activities and vendor stamps. Reads go through DBHelper.Search,
' Load or ExecuteDataSet, with Filters combined by AND. Each multi-step write runs in one DBHelper
' transaction that is committed at the end, or rolled back and rethrown on any exception. Each
' write first saves a FollowupActivity or VendorEvent, then reuses its generated id as the key of
' the detail rows, so that save must come before the rest. Every method's Finally closes the
' shared DBHelper connection only when no transaction is open, so calls made inside another
' method's transaction leave the connection open for it.
#Region "Imports "

Imports DRALENIA.BPDS.DataAccess
Imports WIC.Vendor.Mapping
Imports WIC.Common

#End Region

Partial Public Class VendorManager
    Inherits BusinessManagerBase

#Region "Vendor FoodPrice"

    ''' <summary>
    ''' Get Vendor Price Lists which are the base (active) that a vendor applied for.
    ''' </summary>
    ''' <param name="vendorId">Vendor ID</param>
    ''' <param name="bIncludeOnlyCurPrice">true if only current prices (default); otherwise all prices</param> 
    ''' <param name="includeActive">true to include only active prices</param>
    ''' <returns>A collection of price list for the given vendor ID</returns>
    ''' <remarks></remarks>
    Public Function GetVendorPriceLists(ByVal vendorId As String, Optional ByVal bIncludeOnlyCurPrice As Boolean = True, Optional ByVal includeActive As Boolean = False) As VendorPriceListItems

        Dim filters As Filters = New Filters
        Dim filter As Filter
        Dim prices As VendorFoodPriceListItems
        Dim priceList As VendorPriceListItems = New VendorPriceListItems
        prices = New VendorFoodPriceListItems()

        Try

            'get all prices for a vendor id
            filter = New Filter("VendorId", OperatorType.Equal, vendorId)
            ' The VendorId condition is always applied; the optional conditions below are ANDed
            ' onto it, so with both flags True a row must match all three.
            filters.Add(filter, ComparerType.And_)

            ' This is on by default, so callers get only CurrentPrice = 'Y' rows unless they pass
            ' False explicitly.
            If bIncludeOnlyCurPrice Then
                filter = New Filter("CurrentPrice", OperatorType.Equal, "Y")
                filters.Add(filter, ComparerType.And_)
            End If

            If includeActive Then
                filter = New Filter("Active", OperatorType.Equal, "Y")
                filters.Add(filter, ComparerType.And_)
            End If

            ' Search fills priceList in place from the mapped table; with no matches it stays an
            ' empty collection rather than Nothing.
            DBHelper.Search(VendorPriceListItemMapping.GetMappings(), priceList, filters)

            If priceList.Count > 0 Then
                ' Sorting ascending puts the earliest PriceListDate at index 0. For example, two
                ' lists with different dates leave the older one first.
                priceList.Sort("PriceListDate", SortDirection.Ascending)
            End If

            'load food prices for the first PriceListDate if a sorted collection is not empty.
            If Not priceList Is Nothing And priceList.Count > 0 Then
                ' Only that first (earliest) list gets its food prices attached, looked up by the
                ' same vendor and its PriceListDate. The other entries are returned without
                ' VendorSurveyPriceListItems being set here.
                priceList(0).VendorSurveyPriceListItems = GetVendorFoodPrices(vendorId, priceList(0).PriceListDate)
            End If

        Catch ex As Exception
            ' The exception is rethrown to the caller, and the Finally block still runs first.
            Throw ex
        Finally
            filters = Nothing
            ' The connection is closed only outside a transaction. A caller that has begun a
            ' transaction needs it kept open for its later commands and its commit.
            If DBHelper.inTransaction = False AndAlso _
                    DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        ' The result is never Nothing; an empty collection means no price lists matched.
        Return priceList

    End Function

    ''' <summary>
    ''' Gets all prices for given distinct UPCs for a given vendor id in a data set
    ''' </summary>
    ''' <param name="vendorId">Vendor ID</param>
    ''' <param name="bIncludeOnlyCurrentPrice">Optional parameter: True to include only current prices; False to include all prices</param>
    ''' <returns>DataSet</returns>
    ''' <remarks></remarks>
    Public Function GetVendorUpcPriceLists(ByVal vendorId As String, Optional ByVal bIncludeOnlyCurrentPrice As Boolean = True) As DataSet

        Dim ds As DataSet
        Dim strSQL As String
        Dim currentPriceSQL As String

        Try

            ' Both UpcCd columns are converted to bigint before comparing, so codes stored as text
            ' with different leading zeros still match. For example, '0012345' and '12345' both
            ' become 12345. Single quotes in vendorId are doubled, so ab'c becomes ab''c and stays
            ' one SQL string literal.
            strSQL = "select UpcDescription, VendorUpcPrice.UpcCd as UPC, VendorPrice as Price, " & _
                     "EbtAuthorizedUPC.DistributionItemID from " & _
                     "VendorUpcPrice join EbtAuthorizedUPC on convert(bigint,VendorUpcPrice.UpcCd) = convert(bigint,EbtAuthorizedUPC.UpcCd) " & _
                     "Join FoodDistributionItem on EbtAuthorizedUPC.DistributionItemID = FoodDistributionItem.DistributionItemID  " & _
                     "where Active = 'Y' and VendorId = '" & Replace(vendorId, "'", "''") & "'"

            'everything after 'and' is for current price. If you want all prices don't include this part.
            currentPriceSQL = " and CurrentPrice = 'Y'"

            ' With the default True, the CurrentPrice condition is appended after the Active and
            ' VendorId conditions. False returns every price row for the vendor's active
            ' authorized UPCs.
            If bIncludeOnlyCurrentPrice Then
                strSQL = strSQL & currentPriceSQL
            End If

            ' The returned DataSet carries the columns UpcDescription, UPC, Price and
            ' DistributionItemID, using the aliases given in the select list.
            ds = DBHelper.ExecuteDataSet(strSQL)

        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False AndAlso _
                    DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return ds

    End Function

    ''' <summary>
    ''' List peer group prices for all distinct UPCs
    ''' </summary>
    ''' <param name="active">Optional: Get only those UPCs which are authorized</param>
    ''' <returns>Collection of vendor food prices</returns>
    ''' <remarks></remarks>
    Public Function GetVendorPeerGroupPriceLists(Optional ByVal active As Boolean = False) As VendorFoodPriceListItems

        Dim prices As VendorFoodPriceListItems
        Dim fMap As FieldMappings

        prices = New VendorFoodPriceListItems()

        Try

            ' The peer-group field mappings are pointed at the V_PEERGROUP_FOODPRICES view, so the
            ' same mapped fields are read from it.
            fMap = VendorFoodPriceListItemWithPeerGroupMapping.GetMappings()
            fMap.TableName = "V_PEERGROUP_FOODPRICES"

            If active Then
                Dim filters As New Filters
                ' When active is True, only rows whose Active column equals True are returned.
                filters.Add(New Filter("Active", OperatorType.Equal, True), ComparerType.And_)
                DBHelper.Search(fMap, prices, filters)
            Else
                ' Without a filter, every row of the view is loaded.
                DBHelper.Search(fMap, prices)
            End If

        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False AndAlso _
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return prices

    End Function

#End Region

#Region " Get Vendor Clinic Associations "

    ''' <summary>
    ''' Returns every clinic association whose VendorId matches, as an empty collection when there
    ''' are none. The result is set by assigning to the function name rather than by Return.
    ''' </summary>
    Public Function GetVendorClinicAssociation(ByVal vendorId As String) As VendorClinicAssociations

        Dim proxys As VendorClinicAssociations
        Dim filters As Filters

        proxys = New VendorClinicAssociations
        filters = New Filters

        Try
            filters.Add(New Filter("VendorId", OperatorType.Equal, vendorId), ComparerType.And_)
            DBHelper.Search(VendorClinicAssociationMapping.GetMappings, proxys, filters)
            ' Assigning to the function name sets the value returned when the method ends
            ' normally. If Search throws, nothing is returned and the exception propagates.
            GetVendorClinicAssociation = proxys

        Catch ex As Exception
            Throw ex
        Finally

            If DBHelper.inTransaction = False AndAlso _
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

#End Region

#Region " Reinstate "

    ''' <summary>
    ''' Fills a new Reinstate by its key through DBHelper.Load. Unlike GetEvent, IsNew is not
    ''' checked, so the caller gets the proxy in whatever state Load left it.
    ''' </summary>
    Public Function GetReinstate(ByVal reinstateId As Integer) As Reinstate

        Dim proxy As Reinstate

        proxy = New Reinstate

        Try
            proxy.ReinstateId = reinstateId
            DBHelper.Load(proxy)
            Return (proxy)

        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso _
             DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Creates a ReinstateVendorandVendorStamp follow-up activity linked to parentId and saves the
    ''' reinstate row under the activity's id. It then sets an existing vendor back to Active and
    ''' currently enrolled, and optionally clears the deactivation date on the vendor's stamp. All
    ''' of this is one transaction, so a failure at any step undoes every earlier save.
    ''' </summary>
    Public Function SaveReinstate(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, _
        ByVal reinstate As Reinstate, ByVal reinstateVendorStampAlso As Boolean) As FollowupActivity

        Dim rtn As FollowupActivity
        Dim vendorStampNumber As String = String.Empty
        Dim vendor As Vendor_App

        Try
            DBHelper.BeginTrans()

            rtn = New FollowupActivity()
            With rtn
                .Type = FollowupActivitiesTypeEnum.ReinstateVendorandVendorStamp
                .StartDate = startDate
                .VendorId = reinstate.VendorId
            End With

            ' The saved activity is reassigned because the steps below need its generated
            ' FollowUpActivityId.
            rtn = Me.SaveFollowupActivity(rtn)

            'create relationship
            Me.SaveRelationship(parentId, rtn.FollowUpActivityId, isEvent)

            'set followupactivityid to reinstateid which is also okay since both are identity columns.
            reinstate.ReinstateId = rtn.FollowUpActivityId

            ' This save must follow the key assignment above, so the reinstate row and the
            ' activity row share one id.
            DBHelper.Save(reinstate)

            'change vendor status & save
            vendor = New Vendor_App()
            ' GetVendor's result replaces the blank instance. When it reports IsNew, the vendor is
            ' left untouched and vendorStampNumber stays at its initial value.
            vendor = Me.GetVendor(reinstate.VendorId)
            If Not vendor.IsNew Then
                ' The stamp number is captured here for the stamp step below, which looks the
                ' stamp up by it.
                vendorStampNumber = vendor.StampNumber
                With vendor
                    .CurrentStatus = CType(VendorStatus.Active, String)
                    ' Date.MinValue is written as the pending-disqualification date, the same
                    ' value this file writes to clear a stamp's deactivation date.
                    .DisqualificationPendingDate = Date.MinValue
                    .IsCurrentlyEnrolled = True
                    .LastStatusChangeDate = Date.Today
                End With

                Me.SaveVendor_App(vendor)
            End If

            ' The stamp is only loaded by the captured number. An existing stamp (not IsNew) gets
            ' its deactivation date set to Date.MinValue and saved, and no new stamp is ever
            ' created here.
            If reinstateVendorStampAlso Then
                Dim vendorStamp As New VendorStamp()
                vendorStamp.StampNumber = vendorStampNumber
                DBHelper.Load(vendorStamp)
                If Not vendorStamp.IsNew Then
                    vendorStamp.DeActBankEffectiveDate = Date.MinValue
                    DBHelper.Save(vendorStamp)
                End If
            End If

            ' The commit comes only after every save above succeeds.
            DBHelper.CommitTrans()
            Return rtn

        Catch ex As Exception
            ' The rollback undoes the activity, relationship, reinstate, vendor and stamp saves
            ' together before the exception is rethrown.
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso _
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Records a WaitingList follow-up activity linked to parentId and toggles an existing vendor
    ''' between the WaitingList and Applicant statuses. It then inserts a VENDORWAITINGLIST row
    ''' keyed by the activity id and holding the prior status, all inside one transaction.
    ''' </summary>
    Public Function SaveWaitingList(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, _
        ByVal vendorID As String) As FollowupActivity

        Dim currentStatus As String = String.Empty

        Dim rtn As FollowupActivity
        Dim strInsert As String
        Dim vendor As Vendor_App

        Try
            DBHelper.BeginTrans()

            rtn = New FollowupActivity
            With rtn
                .Type = FollowupActivitiesTypeEnum.WaitingList
                .StartDate = startDate
                .VendorId = vendorID
            End With

            ' The saved activity is reassigned because its generated FollowUpActivityId is needed
            ' for the relationship and as WAITINGLISTID.
            rtn = Me.SaveFollowupActivity(rtn)

            'create relationship
            Me.SaveRelationship(parentId, rtn.FollowUpActivityId, isEvent)

            'change vendor status & save
            vendor = New Vendor_App()
            ' If GetVendor reports IsNew, no status change is made and currentStatus stays empty
            ' for the insert below.
            vendor = Me.GetVendor(vendorID)
            If Not vendor.IsNew Then
                With vendor
                    ' The status is read before it is changed, so the inserted row records the
                    ' prior status, not the new one.
                    currentStatus = .CurrentStatus
                    ' WaitingList becomes Applicant and Applicant becomes WaitingList. Any other
                    ' status, such as Active, keeps its value, but IsCurrentlyEnrolled is still
                    ' set False and the change date is still set to today.
                    If currentStatus = VendorStatusEnum.WaitingList Then
                        .CurrentStatus = VendorStatusEnum.Applicant
                    ElseIf currentStatus = VendorStatusEnum.Applicant Then
                        .CurrentStatus = VendorStatusEnum.WaitingList
                    End If
                    .IsCurrentlyEnrolled = False
                    .LastStatusChangeDate = Date.Today()
                End With

                Me.SaveVendor_App(vendor)
            End If

            'Insert into waitinglist table
            strInsert = "INSERT INTO [dbo].[VENDORWAITINGLIST]" & _
                                        "([WAITINGLISTID] ,[VENDORID] ,[WAITINGLISTDATE] ,[PRIORSTATUS]," & _
                                        "[CREATEUSERID],[CREATEDTTM],[MODIFYUSERID],[MODIFYDTTM]) " & _
                                        "VALUES(" & _
                                                rtn.FollowUpActivityId & ",'" & Replace(vendorID, "'", "''") & "','" & _
                                                startDate.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "','" & Replace(currentStatus, "'", "''") & "','" & Replace(DBHelper.User, "'", "''") & "', getdate(), NULL, NULL" & _
                                                ")"

            ' The INSERT reuses the activity id as WAITINGLISTID. It formats startDate with the
            ' invariant culture, so the text does not depend on the server's regional settings. It
            ' doubles single quotes in the vendor id, prior status and user, uses getdate() for
            ' the creation time, and leaves the modify columns NULL. It runs inside the open
            ' transaction, so a failure rolls back the activity and vendor changes as well.
            DBHelper.ExecuteNonQuery(strInsert)
            DBHelper.CommitTrans()
            Return rtn

        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso _
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    Public Function GetEvent(ByVal EventId As Integer) As VendorEvent

        Dim proxy As VendorEvent

        ' The check sits before the Try, so a zero id throws without touching the database or
        ' running the Finally block.
        If EventId = 0 Then
            Throw New Exception("EventId is required. Operation Cancelled.")
        End If

        proxy = New VendorEvent

        Try
            proxy.EventId = EventId
            DBHelper.Load(proxy)

            ' A missing event is reported as Nothing rather than as an empty proxy.
            If proxy.IsNew Then
                Return Nothing
            End If

            Return proxy

        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso _
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

#End Region

#Region "Followup Activities"

    ''' <summary>
    ''' Loads one follow-up activity, or returns Nothing if it is IsNew. It adds the violation type
    ''' code for violation activities and then loads each related child through a recursive call.
    ''' The result is a tree whose depth follows the relationship chain.
    ''' </summary>
    Public Function GetFollowupActivity(ByVal FollowupActivityId As Integer) As FollowupActivity

        Dim proxy As FollowupActivity
        Dim violation As Violation
        Dim relationships As FollowupRelationships
        Dim relationship As FollowupRelationship

        proxy = New FollowupActivity
        relationships = New FollowupRelationships
        relationship = New FollowupRelationship

        Try

            proxy.FollowUpActivityId = FollowupActivityId

            DBHelper.Load(proxy)

            If proxy.IsNew Then
                Return Nothing
            End If

            With proxy

                ' The relationships are fetched by this activity's id, and each one's
                ' ChildFollowupActivityId is loaded in the loop below.
                relationships = GetFollowupRelationships(.FollowUpActivityId)

                'Quick fix as soon after adding violationtypecodeid we realized we can use followupactivityid for PK of violation.
                If .Type = FollowupActivitiesTypeEnum.ViolationFound Then
                    ' The violation row is keyed by the activity's own id. Only its
                    ' ViolationTypeCode is copied onto the activity.
                    violation = New Violation
                    violation.ViolationId = .FollowUpActivityId
                    DBHelper.Load(violation)
                    .ViolationTypeCode = violation.ViolationTypeCode
                End If

                For Each relationship In relationships
                    ' Each child is loaded through this same method, so grandchildren and their
                    ' violation codes are filled in as well.
                    .FollowupActivities.Add(Me.GetFollowupActivity(relationship.ChildFollowupActivityId))
                Next

            End With

            Return proxy

        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso _
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

#End Region

#Region " Issue VD Stamp "

    ''' <summary>
    ''' Creates the issuance follow-up activity and links it to an event or a parent activity. It
    ''' then creates or reactivates the stamp, saves the issuance under the activity id, and updates
    ''' the vendor's stamp number and vendor id. Finally it writes a stamp-history row, all in one
    ''' transaction, and returns the activity reloaded from the database.
    ''' </summary>
    Public Function IssueVendorStamp(ByVal startDate As Date, ByVal parentId As Integer, _
        ByVal isEvent As Boolean, ByVal stampIssuance As StampIssuance, _
        ByVal newVendorId As String) As FollowupActivity


        Dim rtnFollowupActivity As FollowupActivity = New FollowupActivity
        Dim vendorStamp As VendorStamp = New VendorStamp
        Dim vendor As Vendor_App = New Vendor_App
        Dim vendorHistory As VendorStampHistory = New VendorStampHistory
        Dim followupActivityTemp As FollowupActivity
        Dim eventRelationship As EventRelationship
        Dim followupRelationship As FollowupRelationship
        Dim newVId As Integer

        '// Issue VD Stamp

        Try

            DBHelper.BeginTrans()
            'Create activity (Issuance of VD Stamp)
            rtnFollowupActivity.VendorId = stampIssuance.VendorId
            rtnFollowupActivity.StartDate = startDate
            ' The same type code is written later as the stamp-history EventType.
            rtnFollowupActivity.Type = 16

            ' The return value is ignored. The later reads of
            ' rtnFollowupActivity.FollowUpActivityId rely on this save filling the id in on the
            ' object passed to it.
            SaveFollowupActivityWithUserIDFix(rtnFollowupActivity)

            'create relationship
            If isEvent Then
                ' isEvent decides what parentId refers to. When it is True, parentId is an EventId
                ' and an EventRelationship is saved. Otherwise parentId is a parent
                ' FollowupActivityId and a FollowupRelationship is saved.
                eventRelationship = New EventRelationship
                eventRelationship.EventId = parentId
                eventRelationship.FollowupActivityId = rtnFollowupActivity.FollowUpActivityId
                DBHelper.Save(eventRelationship)
            Else
                followupRelationship = New FollowupRelationship
                followupRelationship.ParentFollowupActivityId = parentId
                followupRelationship.ChildFollowupActivityId = rtnFollowupActivity.FollowUpActivityId
                DBHelper.Save(followupRelationship)
            End If

            vendorStamp.StampNumber = stampIssuance.StampNumber
            ' The stamp is loaded by the issued stamp number before the branch decides how to fill
            ' it.
            DBHelper.Load(vendorStamp)

            'properties that always need be set.
            If vendorStamp.StampNumber = String.Empty Then

                With vendorStamp
                    ' When the loaded stamp's number is empty, the number is set from the issuance
                    ' along with the vendor, issue date and bank activation date.
                    .StampNumber = stampIssuance.StampNumber
                    .VendorId = stampIssuance.VendorId
                    .IssueDate = startDate
                    .BankDateActivated = stampIssuance.EffectiveDate
                End With

            Else

                With vendorStamp
                    ' For a stamp that already has a number, the same fields are overwritten, and
                    ' the deactivation date and reason are cleared, which reactivates a previously
                    ' deactivated stamp.
                    .VendorId = stampIssuance.VendorId
                    .IssueDate = startDate
                    .BankDateActivated = stampIssuance.EffectiveDate
                    .DeActBankEffectiveDate = Date.MinValue
                    .ReasonDeActivated = String.Empty
                End With

            End If

            ' Either branch ends in this save, so the stamp row always reflects this issuance.
            DBHelper.Save(vendorStamp)

            'Save issuance detail
            stampIssuance.StampIssuanceId = rtnFollowupActivity.FollowUpActivityId
            ' The issuance detail row shares the activity's id, which GetStampIssuance later
            ' searches by.
            DBHelper.Save(stampIssuance)

            'update vendor stamp number and vendor id
            vendor = Me.GetVendor(stampIssuance.VendorId)

            ' The stamp number is filled in only for a vendor with none, so an existing stamp
            ' number is kept.
            If vendor.StampNumber = String.Empty Then
                vendor.StampNumber = stampIssuance.StampNumber
            End If

            ' The business rule chooses the new vendor id. It is either the stamp number itself or
            ' the next value drawn from the VendorID counter.
            If LocalCache.BusinessRules.GetVendorIDAssignmentMethod = LocalCache.BusinessRules.VendorIDAssignmentMethodEnum.UseStampNumber Then
                vendor.VendorId = stampIssuance.StampNumber
            Else
                newVId = 0
                ' The batch declares @id, runs GetNextValue for 'VendorID' with the quote-escaped
                ' current user, and selects @id. For example, an output of 1234 becomes the
                ' VendorId "1234".
                newVId = CType(DBHelper.ExecuteScalar("declare @id numeric(10,0); exec GetNextValue 'VendorID', '" & Replace(DBHelper.User, "'", "''") & "', @id OUTPUT; select @id;"), Integer)
                vendor.VendorId = CType(newVId, String)
            End If

            Me.SaveVendor_App(vendor)

            'VD stamp recorded in stamp history file
            With vendorHistory
                ' The history row reuses the issuance id, which equals the activity id. Its
                ' EventDate comes from the issuance's IssueDate, not from startDate.
                .VendorStampHistoryId = stampIssuance.StampIssuanceId
                .VendorId = vendor.VendorId
                .StampNumber = stampIssuance.StampNumber
                .EventDate = stampIssuance.IssueDate
                .EventType = 16    'ISSUE VD STAMP
                .Status = "I"
            End With
            DBHelper.Save(vendorHistory)

            followupActivityTemp = New FollowupActivity()
            ' The activity is reloaded by OccurenceID, and the reloaded copy is returned instead
            ' of rtnFollowupActivity.
            followupActivityTemp.OccurenceID = rtnFollowupActivity.FollowUpActivityId
            DBHelper.Load(followupActivityTemp)

            DBHelper.CommitTrans()
            Return followupActivityTemp

        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso _
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

#End Region

#Region " Replace Vendor Stamp "

    ''' <summary>
    ''' Saves a replace-stamp event and optionally a new stamp. It then sets the deactivation date
    ''' on the old stamp, saves the replacement detail and a history row under the event id, and
    ''' points the vendor at the new stamp number, all in one transaction.
    ''' </summary>
    Public Function ReplaceVendorStamp(ByVal StampReplacementItem As StampReplacementItem, ByVal startDate As Date, _
         ByVal eventDescription As String, ByVal eventDate As Date, ByVal IsNew As Boolean) As VendorEvent

        Dim vndrEvent As VendorEvent = New VendorEvent
        Dim vendorStamp As VendorStamp = New VendorStamp
        Dim nvendorStamp As VendorStamp = New VendorStamp
        Dim vendorHistory As VendorStampHistory = New VendorStampHistory
        Dim vendor As Vendor_App = New Vendor_App

        '//Replacing Stamp
        Try

            DBHelper.BeginTrans()

            'Create event with event_typecode 10 (Replace stamp)
            vndrEvent.StartDate = eventDate
            ' The event's StartDate takes eventDate, while its ActionDate takes startDate.
            vndrEvent.ActionDate = startDate
            vndrEvent.Description = eventDescription
            vndrEvent.Type = 10
            vndrEvent.VendorId = StampReplacementItem.VendorId
            ' The EventId read later relies on this save filling it in on vndrEvent.
            SaveVendorEventWithUserIDFix(vndrEvent)

            ' The VendorId set here stays on vendorStamp for both the new-stamp save and the
            ' old-stamp save below.
            vendorStamp.VendorId = StampReplacementItem.VendorId
            'Next see if old stamp number exists in database
            If StampReplacementItem.OldStampNumber.Trim.Length > 0 Then
                nvendorStamp.StampNumber = StampReplacementItem.OldStampNumber
                DBHelper.Load(nvendorStamp)
            End If

            'New stamp id is passed as a parameter
            If IsNew Then
                ' The new stamp row is written only when IsNew is True, with no deactivation date.
                ' When IsNew is False, the new number still goes to the history row and the
                ' vendor.
                vendorStamp.StampNumber = StampReplacementItem.NewStampNumber
                vendorStamp.DeActBankEffectiveDate = Date.MinValue
                vendorStamp.IssueDate = StampReplacementItem.IssueDate
                vendorStamp.BankDateActivated = StampReplacementItem.BankEffectiveDate
                DBHelper.Save(vendorStamp)
            End If

            If StampReplacementItem.OldStampNumber.Trim.Length > 0 Then
                ' The same object is reused after the new stamp's save. Changing StampNumber and
                ' reloading replaces its fields with the old stamp's stored values before the
                ' deactivation date is set, so this must come after the save above. A blank or
                ' whitespace OldStampNumber skips this step.
                vendorStamp.StampNumber = StampReplacementItem.OldStampNumber
                DBHelper.Load(vendorStamp)
                vendorStamp.DeActBankEffectiveDate = StampReplacementItem.DeactivateDate
                DBHelper.Save(vendorStamp)
            End If

            ' The replacement detail is keyed by the event id, which GetStampReplacement later
            ' searches by.
            StampReplacementItem.ReplaceStampId = vndrEvent.EventId
            DBHelper.Save(StampReplacementItem)
            'insert a new row in vendorstamp history
            With vendorHistory
                .VendorStampHistoryId = StampReplacementItem.ReplaceStampId
                .VendorId = StampReplacementItem.VendorId
                .StampNumber = StampReplacementItem.NewStampNumber
                .EventDate = eventDate
                .EventType = 10 'REPLACE STAMP
                ' The status is "I" when a new stamp row was saved in this call and "T" otherwise.
                If IsNew Then
                    .Status = "I"
                Else
                    .Status = "T"
                End If

            End With
            DBHelper.Save(vendorHistory)

            vendor = Me.GetVendor(StampReplacementItem.VendorId)

            ' The vendor's stamp number is always switched to the new number, whatever IsNew is.
            vendor.StampNumber = StampReplacementItem.NewStampNumber

            Me.SaveVendor_App(vendor)

            DBHelper.CommitTrans()
            Return vndrEvent
        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            ' Clearing the locals does not affect the value already being returned, so the caller
            ' still receives the event.
            vndrEvent = Nothing
            vendorStamp = Nothing
            vendorHistory = Nothing
            vendor = Nothing
            If Not DBHelper.inTransaction AndAlso _
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try

    End Function

#End Region

#Region "Terminate Stamp"

    ''' <summary>
    ''' Saves a terminated-stamp event and a termination row keyed by its EventId. Outside
    ''' disqualification, it also writes a "T" history row, stamps the termination date onto the
    ''' vendor stamp, and commits its own transaction. During disqualification, only the event and
    ''' the termination row are written, inside the caller's transaction.
    ''' </summary>
    Public Function TerminateVendorStamp(ByVal startDate As Date, ByVal eventDescription As String, ByVal terminateStamp As TerminateStampItem, ByVal isDisqualified As Boolean) As VendorEvent

        Dim tStamp As TerminateStampItem
        Dim vEvent As VendorEvent
        Dim vendorHistory As VendorStampHistory
        Dim vendorStamp As VendorStamp

        Try

            vEvent = New VendorEvent
            tStamp = New TerminateStampItem
            vendorHistory = New VendorStampHistory
            vendorStamp = New VendorStamp

            ' When client is disqualified terminateVendorStamp is indirectly called through SaveVendorEvent
            ' to make it atomic we don't have to begin a new transaction here.
            If Not isDisqualified Then
                ' When isDisqualified is True, this method neither begins nor commits a
                ' transaction, but the Catch below still calls RollbackTrans, so a failure here
                ' rolls back the caller's transaction.
                DBHelper.BeginTrans()
            End If

            'Create event with event_typecode 46 (Terminate stamp)
            vEvent.StartDate = startDate
            vEvent.Description = eventDescription
            vEvent.Type = EventsTypeEnum.TerminatedStamp
            vEvent.VendorId = terminateStamp.VendorId

            'It is important to call VendorEventSaveWithUserFix here. In case of disqualification if we cann general eventsave
            'it would call SaveStampTermination and that would try to terminated stamp before 1) get all stamps 2) may be terminate them before starting DQ event.
            SaveVendorEventWithUserIDFix(vEvent)
            ' The event's generated id becomes the termination key that GetStampTermination
            ' searches by.
            terminateStamp.TerminateStampId = vEvent.EventId
            DBHelper.Save(terminateStamp)

            ' History, stamp update and commit happen only on the non-disqualified path, the one
            ' that began its own transaction.
            If Not isDisqualified Then
                'insert a new deactivation row in vendorstamp history
                With vendorHistory
                    .VendorStampHistoryId = terminateStamp.TerminateStampId
                    .VendorId = terminateStamp.VendorId
                    .StampNumber = terminateStamp.StampNumber
                    ' The history EventDate is taken from the termination item's CreateDate, not
                    ' from startDate.
                    .EventDate = terminateStamp.CreateDate
                    .EventType = 46
                    .Status = "T"
                End With
                DBHelper.Save(vendorHistory)

                'update deactivation effective termination date in vendor stamp
                vendorStamp.VendorId = terminateStamp.VendorId
                vendorStamp.StampNumber = terminateStamp.StampNumber
                ' Load refreshes the stamp's stored fields before IssueDate and
                ' DeActBankEffectiveDate are overwritten from the termination item.
                DBHelper.Load(vendorStamp)

                vendorStamp.IssueDate = terminateStamp.CreateDate
                vendorStamp.DeActBankEffectiveDate = terminateStamp.TerminationDate
                DBHelper.Save(vendorStamp)

                DBHelper.CommitTrans()
            End If

            ' vEvent is created at the start of the Try, so the saved event is returned whenever
            ' no exception occurs.
            If Not vEvent Is Nothing Then
                Return vEvent
            End If

            Return Nothing

        Catch ex As System.Exception
            DBHelper.RollbackTrans()
            Throw ex

        Finally
            ' On the disqualified path the caller's transaction is still open, so the connection
            ' is left open for it.
            If Not DBHelper.inTransaction AndAlso _
              DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

#End Region

#Region "Stamp Management"

    ''' <summary>
    ''' The id searched for is the follow-up activity id that IssueVendorStamp also uses as
    ''' StampIssuanceId. Only the first match is returned, or Nothing when there is none.
    ''' </summary>
    Public Function GetStampIssuance(ByVal followupActivityId As Integer) As StampIssuance

        Dim filters As Filters = New Filters
        Dim filter As Filter
        Dim stampIssuances As StampIssuances
        Dim stampIssuance As StampIssuance

        stampIssuances = New StampIssuances()

        Try

            filter = New Filter("StampIssuanceId", OperatorType.Equal, followupActivityId)
            filters.Add(filter, ComparerType.And_)

            DBHelper.Search(StampIssuanceMapping.GetMappings(), stampIssuances, filters)

            If stampIssuances.Count > 0 Then
                stampIssuance = stampIssuances(0)
                Return stampIssuance
            End If

            Return Nothing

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
    ''' The id searched for is the replace-stamp event id that ReplaceVendorStamp uses as
    ''' ReplaceStampId. It returns the first match or Nothing.
    ''' </summary>
    Public Function GetStampReplacement(ByVal eventId As Integer) As StampReplacementItem

        Dim filters As Filters = New Filters
        Dim filter As Filter
        Dim StampReplacements As StampReplacementItems
        Dim StampReplacement As StampReplacementItem

        StampReplacements = New StampReplacementItems()

        Try

            filter = New Filter("ReplaceStampId", OperatorType.Equal, eventId)
            filters.Add(filter, ComparerType.And_)

            DBHelper.Search(StampReplacementItemMapping.GetMappings(), StampReplacements, filters)

            If StampReplacements.Count > 0 Then
                StampReplacement = StampReplacements(0)
                Return StampReplacement
            End If

            Return Nothing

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
    ''' The id searched for is the terminated-stamp event id that TerminateVendorStamp uses as
    ''' TerminateStampId. It returns the first match or Nothing.
    ''' </summary>
    Public Function GetStampTermination(ByVal eventId As Integer) As TerminateStampItem

        Dim filters As Filters = New Filters
        Dim filter As Filter
        Dim terminateStamps As TerminateStampItems
        Dim terminateStamp As TerminateStampItem

        terminateStamps = New TerminateStampItems()

        Try

            filter = New Filter("TerminateStampId", OperatorType.Equal, eventId)
            filters.Add(filter, ComparerType.And_)

            DBHelper.Search(TerminateStampItemMapping.GetMappings(), terminateStamps, filters)

            If terminateStamps.Count > 0 Then
                terminateStamp = terminateStamps(0)
                Return terminateStamp
            End If

            Return Nothing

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

    'Gets all the stamps for the given vendor ID
    Public Function GetVendorStamps(ByVal VendorId As String) As VendorStamps

        Dim filters As Filters = New Filters
        Dim filter As Filter
        Dim vendorStamps As VendorStamps

        vendorStamps = New VendorStamps

        Try
            filter = New Filter("VendorId", OperatorType.Equal, VendorId)
            filters.Add(filter, ComparerType.And_)

            'get only active stamps
            filter = New Filter("DeActBankEffectiveDate", OperatorType.IsNull)
            ' The IsNull condition excludes any stamp with a stored deactivation date, including
            ' one that lies after today.
            filters.Add(filter, ComparerType.And_)

            DBHelper.Search(VendorStampMapping.GetMappings(), vendorStamps, filters)

            Return vendorStamps

        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False AndAlso _
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    'Gets all the stamps
    Public Function GetAllVendorStamps() As VendorStamps

        Dim vendorStamps As VendorStamps

        vendorStamps = New VendorStamps

        Try

            ' With no filters, every stamp row is returned, deactivated ones included.
            DBHelper.Search(VendorStampMapping.GetMappings(), vendorStamps)

            Return vendorStamps

        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False AndAlso _
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

#End Region

End Class
