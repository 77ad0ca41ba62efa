' Builds and saves a vendor's event log: events are searched by vendor and date range, and each
' event's followup activities are loaded, sorted and flattened into indented list items, recursing
' into nested followups. GetFollowupActivities builds a similar tree from a DataSet the caller has
' already loaded, linking events to followups through one relationship table and followups to
' child followups through another. The save methods share one pattern: look up an action-day
' offset by type, save the object, then record a vendor certification step through a stored
' procedure, with step details parsed from a "StepID=...|Date=..." Tag when present. The remaining
' lookups read owners, inventory audits and stamps. Many methods close the shared connection in
' Finally only when no transaction is open, so a caller's transaction keeps its connection.
Imports DRALENIA.BPDS.BusinessObject
Imports DRALENIA.BPDS.DataAccess
Imports System.Data.SqlClient
Imports WIC.LocalCache
Imports WIC.Vendor.Mapping
Imports WIC.Common

Partial Public Class VendorManager
    Inherits BusinessManagerBase

#Region " Event Log/faltu/Followups"

    ''' <summary>
    ''' Returns one row per event in StartDate order, each followed by its followup tree in
    ''' depth-first order. For example, event E with followups A (earlier) and B, where A has child
    ''' C, yields rows E, A (indent 1), C (indent 2), B (indent 1).
    ''' </summary>
    Public Function GetVendorEventLog(ByVal VendorId As String, ByVal startDate As Date, ByVal endDate As Date) As EventFALogListItems
        Dim vEvents As New VendorEvents
        Dim f As New Filters
        Dim r As New EventRelationships
        Dim logItem As EventFALogListItem
        Dim EventFALogListItems As New EventFALogListItems
        Try
            Dim vEvent As New VendorEvent
            Dim vRel As New EventRelationship
            'Build Filters
            f.Add(New Filter("VendorId", OperatorType.Equal, VendorId), ComparerType.And_)
            ' StartDate is filtered twice to form a range, and both bounds are inclusive.
            f.Add(New Filter("StartDate", OperatorType.GreaterThanOrEqual, startDate), ComparerType.And_)
            f.Add(New Filter("StartDate", OperatorType.LessThanOrEqual, endDate), ComparerType.And_)
            ' Search fills vEvents in place; an empty result skips the loop, so an empty list is
            ' returned.
            DBHelper.Search(VendorEventMapping.GetMappings, vEvents, f)


            If vEvents.Count > 0 Then
                vEvents.Sort("StartDate", SortDirection.ASC)
                For Each vEvent In vEvents
                    ' mEventId is the field AddFollowupsToListItems reads to stamp every followup
                    ' row with its owning event, so it must be set for each event before that
                    ' call.
                    mEventId = vEvent.EventId
                    logItem = New EventFALogListItem
                    With vEvent
                        logItem.EventId = .EventId
                        logItem.EventStartDate = .StartDate
                        ' Type 11 events leave EventSanctionPoints at the list item's default
                        ' value.
                        If .Type <> 11 Then
                            logItem.EventSanctionPoints = .SanctionPoints
                        End If
                        logItem.EventDescription = .Description
                        ' The numeric type code is turned into display text through the event type
                        ' dictionary category.
                        logItem.EventType = LocalCache.Dictionary.GetListItemDescription(LocalCache.Dictionary.DictionaryCategoryEnum.dcEventType, .Type.ToString, False)
                        EventFALogListItems.Add(logItem)
                    End With

                    'now get all the related followups
                    r = GetEventRelationships(vEvent.EventId)
                    ' Each relationship names one followup, which is fetched individually and
                    ' attached to the event before sorting.
                    For Each vRel In r
                        vEvent.FollowupActivities.Add(GetFollowupActivity(vRel.FollowupActivityId))
                    Next

                    'now sort in ascending order
                    SortFollowupsRecursively(vEvent.FollowupActivities, "StartDate", SortDirection.ASC)

                    ' Starting at level 1 indents direct followups one step under the event row;
                    ' each deeper level adds one more.
                    AddFollowupsToListItems(vEvent.FollowupActivities, EventFALogListItems, 1)

                Next

            End If


            Return EventFALogListItems

        Catch ex As Exception
            Throw ex
        Finally
            f = Nothing
            r = Nothing
            vEvents = Nothing

            ' The connection is closed only outside a transaction, because closing it inside one
            ' would end the caller's transaction work.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try

    End Function

    ''' <summary>
    ''' Sorts in place at every level. A list with a single item skips Sort, but its children are
    ''' still visited because the recursion loop runs regardless of the count.
    ''' </summary>
    Private Sub SortFollowupsRecursively(ByRef Activities As FollowupActivities, ByVal PropertyName As String, ByVal Direction As SortDirection)

        If Activities.Count > 1 Then

            Activities.Sort(PropertyName, Direction)

        End If
        For Each a As FollowupActivity In Activities
            If a.FollowupActivities.Count > 0 Then
                SortFollowupsRecursively(a.FollowupActivities, PropertyName, Direction)
            End If

        Next

    End Sub

    ''' <summary>
    ''' Adds one list item per activity, immediately followed by that activity's descendants
    ''' (pre-order), so the flat list reads as an indented tree. It depends on mEventId having been
    ''' set by the caller.
    ''' </summary>
    Private Sub AddFollowupsToListItems(ByRef Activities As FollowupActivities, ByRef TargetList As EventFALogListItems, Optional ByVal ChildLevel As Integer = 1)
        Try
            Dim logItem As EventFALogListItem
            For i As Int32 = 0 To Activities.Count - 1
                logItem = New EventFALogListItem

                With Activities.Item(i)
                    logItem.FollowupId = .FollowUpActivityId
                    ' The event id comes from mEventId, not from the activity, so every recursive
                    ' call under one event carries that event's id.
                    logItem.EventId = mEventId
                    logItem.FollowupStartDate = .StartDate
                    logItem.FollowupSanctionPoints = .SanctionPoints
                    ' For type 9 the cumulative field is not incremented; other types add the
                    ' activity's own points to the new item's starting value.
                    If .Type <> 9 Then
                        logItem.FollowupCumulativeSanctionPoints += .SanctionPoints
                    End If
                    logItem.FollowupDescription = .Description
                    logItem.FollowupType = LocalCache.Dictionary.GetListItemDescription(LocalCache.Dictionary.DictionaryCategoryEnum.dcEventType, .Type.ToString, False)
                    logItem.NumberToIndent = ChildLevel
                    TargetList.Add(logItem)

                    ' For type 13 the followup id doubles as the ViolationId key, and the loaded
                    ' violation's type code is copied onto the followup activity itself.
                    If .Type = 13 Then
                        'do separate fetch on violation object for values not on the followup activity
                        Dim aViolation As New Violation
                        aViolation.ViolationId = .FollowUpActivityId
                        DBHelper.Load(aViolation)

                        .ViolationTypeCode = aViolation.ViolationTypeCode

                    End If
                    If .FollowupActivities.Count > 0 Then
                        ' Passing ChildLevel + 1 increases the indent by one for each nesting
                        ' level.
                        AddFollowupsToListItems(.FollowupActivities, TargetList, ChildLevel + 1)

                    End If

                End With
            Next

        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub


    ''' <summary>
    ''' Expects dsData to hold "EventRelationship", "FollowupRelationship" and "FollowupActivity"
    ''' tables. Missing tables or no matching rows yield an empty collection, which also stops the
    ''' recursion.
    ''' </summary>
    Public Function GetFollowupActivities(ByVal sOccurenceID As String, ByVal bIsEvent As Boolean, ByVal dsData As DataSet) As FollowupActivities
        ' This function reads the followup relationships and activities data out of a predetermined dataset and creates follow up activity business objects
        ' THIS IS LOWERCASE GETFOLLOWUPACTIVITIES THAT IS USED IN CLINIC AND SO FORTH.
        ' This function supports GETEVENTFOLLOWUP, GETENFORCEMENTFOLLOWUP, AND GETVENDORFOLLOWUP 
        ' THIS FUNCTION IS ALSO RECURSIVE!  
        ' IRIS ID 3868 FIX FOR TABLE RELATIONSHIP VS. DATA RELATIONSHIP IN THE DATA SET ERROR

        Dim xmlTranslator As Translator = Nothing
        Dim aActivities As FollowupActivities = Nothing
        Dim sFilterField As String = Nothing
        Dim sQueryField As String = Nothing
        Dim dtRelationships As DataTable = Nothing
        Dim sbActivitiesToGet As System.Text.StringBuilder = Nothing
        Dim dvSearcher As DataView = Nothing

        Try
            aActivities = New FollowupActivities

            ' bIsEvent selects which relationship table and which pair of columns link a parent to
            ' its followups.
            If bIsEvent = True Then
                If Not dsData Is Nothing AndAlso dsData.Tables.Contains("EventRelationship") Then
                    dtRelationships = dsData.Tables("EventRelationship")
                    sFilterField = "EventId"
                    sQueryField = "FollowupActivityId"
                End If
            Else
                If Not dsData Is Nothing AndAlso dsData.Tables.Contains("FollowupRelationship") Then
                    dtRelationships = dsData.Tables("FollowupRelationship")
                    sFilterField = "ParentFollowupActivityId"
                    sQueryField = "ChildFollowupActivityId"
                End If
            End If


            ' Get the followup ids for this occurence
            If Not dtRelationships Is Nothing Then
                dvSearcher = New DataView(dtRelationships)
                ' The id goes into the filter unquoted, so sOccurenceID must be numeric text; for
                ' example "42" gives "EventId = 42".
                dvSearcher.RowFilter = sFilterField & " = " & sOccurenceID & ""
                Using dtAdhocTable As DataTable = dvSearcher.ToTable()
                    For Each drSearchResults As DataRow In dtAdhocTable.Rows
                        If sbActivitiesToGet Is Nothing Then
                            ' Ids are collected as a comma list; rows holding 5 and 8 give "5,8",
                            ' which is used later in an IN filter.
                            sbActivitiesToGet = New System.Text.StringBuilder("" & drSearchResults.Item(sQueryField).ToString & "")
                        Else
                            sbActivitiesToGet.Append("," & drSearchResults.Item(sQueryField).ToString)
                        End If
                    Next
                End Using
                dvSearcher.Dispose()
            End If

            ' Now filter the follow up activities to get just these....
            If Not sbActivitiesToGet Is Nothing AndAlso Not dsData Is Nothing AndAlso dsData.Tables.Contains("FollowupActivity") Then
                dvSearcher = New DataView(dsData.Tables("FollowupActivity"))
                ' With "5,8" the filter becomes "FollowUpActivityId In (5,8)". If no relationship
                ' row matched, this block is skipped and nothing is translated.
                dvSearcher.RowFilter = "FollowUpActivityId In (" & sbActivitiesToGet.ToString & ")"
                ' Create a dataset that just contains those - Clone doesn't work here for some reason.  Nested objects not passed?
                Using dsAdhocDataSet As New DataSet
                    dsAdhocDataSet.DataSetName = "FollowupActivities"
                    ' A copy of the filtered table is placed in a fresh dataset named
                    ' FollowupActivities, and the Translator reads that dataset's XML to fill
                    ' aActivities.
                    dsAdhocDataSet.Tables.Add(dvSearcher.ToTable.Copy())
                    ' Send the adhoc dataset off to the Translator to create the business objects
                    xmlTranslator = New Translator

                    xmlTranslator.fromXML(dsAdhocDataSet.GetXml, aActivities)

                End Using
                dvSearcher.Dispose()
            End If

            For Each fuAct As FollowupActivity In aActivities
                ' The recursive call always passes False, so below the first level children come
                ' from FollowupRelationship, keyed by ParentFollowupActivityId.
                fuAct.FollowupActivities = GetFollowupActivities(fuAct.FollowUpActivityId, False, dsData)
                ' Set the original key values
                modDBHelper.CopyCurrentKeyToOriginalKey(fuAct)
                'SET PARENT ID and IsResumeLogging for CHILDREN HERE
                fuAct.ParentID = CInt(Val(sOccurenceID))
                fuAct.ParentIsAnEvent = bIsEvent

            Next

            Return aActivities
        Catch ex As Exception
            Throw ex
        Finally
            If Not xmlTranslator Is Nothing Then xmlTranslator = Nothing
            If Not dvSearcher Is Nothing Then dvSearcher = Nothing
            If Not sbActivitiesToGet Is Nothing Then sbActivitiesToGet = Nothing
        End Try
    End Function


    ''' <summary>
    ''' Sets the action date from the type's day offset, saves the event, then records a
    ''' certification step row with 'N' and the event id.
    ''' </summary>
    Public Function SaveEvent(ByVal VendorEvent As VendorEvent) As VendorEvent
        Dim stepInfo() As String

        Try
            'set the event action date
            Dim d As New ActionDate()
            ' The ActionDate row is keyed by the event type; Load fills in its Days value.
            d.EventFollowupId = VendorEvent.Type
            DBHelper.Load(d)

            ' Only a positive offset sets ActionDate: Days of 30 gives today plus 30, while zero
            ' or a negative value leaves the passed date unchanged.
            If d.Days > 0 Then
                VendorEvent.ActionDate = DateTime.Today.AddDays(d.Days)

            End If


            SaveVendorEventWithUserIDFix(VendorEvent)

            'Also determine if a Vendor Certification Step is being completed
            If TypeOf VendorEvent.Tag Is String AndAlso CStr(VendorEvent.Tag).StartsWith("StepID=") Then
                'Then log this activity as complete.
                stepInfo = CStr(VendorEvent.Tag).Split("|")
                stepInfo(0) = stepInfo(0).Replace("StepID=", "")
                stepInfo(1) = stepInfo(1).Replace("Date=", "")
                ' Single quotes in string values are doubled so each value stays one SQL literal.
                DBHelper.ExecuteNonQuery("exec SaveCompletedVendorCertificationStep '" & Replace(VendorEvent.VendorId, "'", "''") & "', " & VendorEvent.Type & ", 'N', '" & Replace(DBHelper.User, "'", "''") & "', " & VendorEvent.EventId & ", " & CInt(stepInfo(0)) & ", '" & Replace(stepInfo(1), "'", "''") & "';")
            Else
                ' Without step info, the step and date arguments are passed as NULL; the procedure
                ' is still called on every save.
                DBHelper.ExecuteNonQuery("exec SaveCompletedVendorCertificationStep '" & Replace(VendorEvent.VendorId, "'", "''") & "', " & VendorEvent.Type & ", 'N', '" & Replace(DBHelper.User, "'", "''") & "', " & VendorEvent.EventId & ", NULL, NULL ;")
            End If

        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return VendorEvent
    End Function

    Public Function SaveEventRelationship(ByVal EventRelationship As EventRelationship) As EventRelationship

        Try

            DBHelper.Save(EventRelationship)

        Catch objEx As Exception

            Throw objEx
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        ' Return new updated value back to the user
        Return EventRelationship

    End Function


    ''' <summary>
    ''' Mirrors SaveEvent for followups, passing 'Y' and FollowUpActivityId to the certification
    ''' procedure.
    ''' </summary>
    Public Function SaveFollowupActivity(ByVal FollowupActivity As FollowupActivity) As FollowupActivity

        Dim stepInfo() As String

        Try
            'set the event action date
            Dim d As New ActionDate()
            d.EventFollowupId = FollowupActivity.Type
            DBHelper.Load(d)

            If d.Days > 0 Then
                FollowupActivity.ActionDate = DateTime.Today.AddDays(d.Days)

            End If
            SaveFollowupActivityWithUserIDFix(FollowupActivity)


            'Also determine if a Vendor Certification Step is being completed
            If TypeOf FollowupActivity.Tag Is String AndAlso CStr(FollowupActivity.Tag).StartsWith("StepID=") Then
                'Then log this activity as complete.
                stepInfo = CStr(FollowupActivity.Tag).Split("|")
                stepInfo(0) = stepInfo(0).Replace("StepID=", "")
                stepInfo(1) = stepInfo(1).Replace("Date=", "")
                DBHelper.ExecuteNonQuery("exec SaveCompletedVendorCertificationStep '" & Replace(FollowupActivity.VendorId, "'", "''") & "', " & FollowupActivity.Type & ", 'Y', '" & Replace(DBHelper.User, "'", "''") & "', " & FollowupActivity.FollowUpActivityId & ", " & CInt(stepInfo(0)) & ", '" & Replace(stepInfo(1), "'", "''") & "';")
            Else
                DBHelper.ExecuteNonQuery("exec SaveCompletedVendorCertificationStep '" & Replace(FollowupActivity.VendorId, "'", "''") & "', " & FollowupActivity.Type & ", 'Y', '" & Replace(DBHelper.User, "'", "''") & "', " & FollowupActivity.FollowUpActivityId & ", NULL, NULL ;")
            End If
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return FollowupActivity
    End Function

    ''' <summary>
    ''' A generic save for either an event or a followup; EorF.IsEvent decides the 'N' or 'Y' flag
    ''' sent to the certification procedure.
    ''' </summary>
    Public Function SaveOccurence(ByVal EorF As Occurence, ByVal parentID As Integer, ByVal ParentIsAnEvent As Boolean) As Occurence

        Dim bnewocc As Boolean
        Dim stepInfo() As String
        Try
            ' Whether the occurrence is new is captured before the save, because the id passed to
            ' SaveRelationship is read from EorF afterward. A parentID of 0 suppresses the
            ' relationship link.
            bnewocc = EorF.OccurenceID = 0
            If parentID = 0 Then bnewocc = False
            Dim d As New ActionDate()
            d.EventFollowupId = EorF.Type
            DBHelper.Load(d)

            If d.Days > 0 Then
                EorF.ActionDate = DateTime.Today.AddDays(d.Days)

            End If

            SaveOccurenceWithUserIDFix(EorF)

            If bnewocc Then
                SaveRelationship(parentID, EorF.OccurenceID, ParentIsAnEvent)
            End If

            'Also determine if a Vendor Certification Step is being completed
            If TypeOf EorF.Tag Is String AndAlso CStr(EorF.Tag).StartsWith("StepID=") Then
                'Then log this activity as complete.
                stepInfo = CStr(EorF.Tag).Split("|")
                stepInfo(0) = stepInfo(0).Replace("StepID=", "")
                stepInfo(1) = stepInfo(1).Replace("Date=", "")
                ' IIf picks 'N' for events and 'Y' for followups, matching the literals that
                ' SaveEvent and SaveFollowupActivity pass.
                DBHelper.ExecuteNonQuery("exec SaveCompletedVendorCertificationStep '" & Replace(EorF.VendorId, "'", "''") & "', " & EorF.Type & ", " & IIf(EorF.IsEvent, "'N'", "'Y'") & ", '" & Replace(DBHelper.User, "'", "''") & "', " & EorF.OccurenceID & ", " & CInt(stepInfo(0)) & ", '" & Replace(stepInfo(1), "'", "''") & "';")
            Else
                DBHelper.ExecuteNonQuery("exec SaveCompletedVendorCertificationStep '" & Replace(EorF.VendorId, "'", "''") & "', " & EorF.Type & ", " & IIf(EorF.IsEvent, "'N'", "'Y'") & ", '" & Replace(DBHelper.User, "'", "''") & "', " & EorF.OccurenceID & ", NULL, NULL ;")
            End If
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return EorF

    End Function

#End Region


    'BP_ 7925 - 8275
    'Vendor Screen Changes to Summary Tab
    Public Function GetVendorOwners(ByVal vendorId As String) As Owners
        ' Makes one GetOwner call per ContactCrossRefID found for the vendor and drops any Nothing
        ' results; no rows gives an empty Owners.
        Dim retVal As New Owners
        Dim results As DataSet
        Try

            ' Single quotes in vendorId are doubled so the value stays one SQL literal.
            Dim sQuery As String = "SELECT ContactCrossRefID FROM v_Owner WHERE VendorID = '" & Replace(vendorId, "'", "''") & "'"
            results = DBHelper.ExecuteDataSet(sQuery)

            If Not results Is Nothing Then
                If results.Tables.Count > 0 Then
                    If results.Tables(0).Rows.Count > 0 Then
                        For Each dr As DataRow In results.Tables(0).Rows
                            Dim vendOwner As New Owner
                            vendOwner = GetOwner(CStr(dr("ContactCrossRefID")))
                            If Not vendOwner Is Nothing Then
                                retVal.Add(vendOwner)
                            End If
                        Next
                    End If
                End If
            End If


        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return retVal

    End Function

    'BP_ 7935 - 8292
    Public Function GetVendorsWithInvAudits() As VendorComboItems
        ' Lists vendors that have at least one InvAudit row with a positive eventid, loading each
        ' reader row into a combo item.
        Dim sQuery As String
        Dim results As IDataReader
        sQuery = "select vendorid,StampNumber,TradeName from vendor"
        sQuery &= " where VENDORID in (select VENDORID from InvAudit where eventid >0)"
        Dim vendors As New VendorComboItems

        results = Nothing
        Try
            results = DBHelper.ExecuteReader(sQuery)
            Do While results.Read
                Dim vendorItem As New VendorComboItem
                ' Load maps the current reader row's vendorid, StampNumber and TradeName columns
                ' onto the item.
                DBHelper.Load(results, vendorItem)
                vendors.Add(vendorItem)
            Loop

        Catch ex As Exception
            Throw ex
        Finally

            ' The reader is disposed in Finally whether or not reading failed.
            If Not results Is Nothing Then
                results.Dispose()
            End If

        End Try

        Return vendors

    End Function

    'BP_ 7935 - 8292
    Public Function GetVendorInvAudits(ByVal VendorID As String) As String
        ' Returns a string of "start - end" date pairs, using style 101 (mm/dd/yyyy). Each pair
        ' joins an audit with another audit whose event is that audit's followup, linked either
        ' directly through EventRelationship or through FollowupRelationship. Two matches give ",a
        ' - b,c - d"; no matches give "".
        Dim sQuery As String
        Dim results As IDataReader
        sQuery = "select  convert(varchar(10), ia.AuditDate, 101)   + ' - ' +  convert(varchar(10), ia2.AuditDate, 101)  from invaudit ia" & vbCrLf
        sQuery &= "left join EVENTRELATIONSHIP er on ia.EventID= er.EVENTID" & vbCrLf
        sQuery &= "left join FOLLOWUPRELATIONSHIP fr on ia.EventID = fr.PARENTFOLLOWUPACTIVITYID" & vbCrLf
        ' The OR lets either left join supply the followup id; rows with no link on either side
        ' drop out at this inner join.
        sQuery &= "inner join InvAudit ia2 on ia2.EventID= er.FOLLOWUPACTIVITYID or ia2.EventID=fr.CHILDFOLLOWUPACTIVITYID" & vbCrLf

        sQuery &= " where ia.VendorID = '" & Replace(VendorID, "'", "''") & "' Order by ia2.AuditDate" & vbCrLf
        Dim l As String = ""

        results = Nothing
        Try
            results = DBHelper.ExecuteReader(sQuery)
            Do While results.Read
                ' Every row is prefixed with a comma, so any non-empty result starts with a comma.
                l &= "," & results.Item(0)
            Loop

        Catch ex As Exception
            Throw ex
        Finally

            If Not results Is Nothing Then
                results.Dispose()
            End If

        End Try

        Return l

    End Function

    'BP_ 7935 - 8292
    Public Function GetVendorInvAuditDates(ByVal VendorID As String) As InvAudits
        ' Returns every InvAudit row for the vendor through a single-filter mapping search; the
        ' result may be empty.
        Dim lFilters As New Filters
        Dim oInvAudits As New InvAudits

        Try
            lFilters.Add(New Filter("VENDORID", OperatorType.Equal, VendorID) _
                     , ComparerType.And_)

            DBHelper.Search(InvAuditMapping.GetMappings(), oInvAudits, lFilters)

        Catch ex As Exception
            Throw ex
        Finally
        End Try
        Return oInvAudits

    End Function


    ''' <summary>
    ''' The key is set before Load, which fills the rest of the stamp; the same object is returned.
    ''' </summary>
    Public Function GetVendorStamp(ByVal stampNumber As String) As VendorStamp
        Dim stamp As New VendorStamp

        Try
            stamp.StampNumber = stampNumber
            DBHelper.Load(stamp)

        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try


        Return stamp

    End Function

End Class
