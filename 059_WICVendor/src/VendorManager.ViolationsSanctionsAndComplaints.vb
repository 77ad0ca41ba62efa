' Saves and reads a vendor's compliance follow-ups through the shared DBHelper: violations,
' sanctions, fines, resolved complaints, corrective actions and corrective action plans. Most
' saves first write a FollowupActivity, or a VendorEvent for a sanction event, and then store the
' detail record under the same generated id. They then link it to its parent with an
' EventRelationship when the parent is an event, or a FollowupRelationship otherwise. The save
' methods wrap these steps in one DBHelper transaction and roll back and rethrow on failure; the
' two violation saves can instead join a transaction the caller owns. Every method ends by closing
' the shared connection only when no transaction is still open, so calls made inside a caller's
' transaction keep the same connection.
Imports WIC.Common
Imports DRALENIA.BPDS.DataAccess


Partial Public Class VendorManager
    Inherits WIC.Common.BusinessManagerBase
#Region "Violation"
    ''' <summary>
    ''' Creates one Violation follow-up for each item in violations, all sharing startDate and
    ''' parentId, and returns the created follow-ups in input order. When isInTransaction is True,
    ''' the caller must already have begun a transaction and is responsible for committing or
    ''' rolling it back; otherwise this method begins, commits and rolls back its own. An empty
    ''' collection saves nothing and returns an empty FollowupActivities.
    ''' </summary>
    Public Function SaveViolations(ByVal startDate As Date, ByVal parentId As Int32, ByVal isEvent As Boolean, ByVal violations As Violations, Optional ByVal isInTransaction As Boolean = False) As FollowupActivities
        Dim tmpFol As New FollowupActivities
        Dim tmpViolation As New Violation
        Dim tmpFollowupActivity As FollowupActivity
        Dim violationType As ViolationType

        If Not isInTransaction Then DBHelper.BeginTrans()
        Try
            ' Items are processed in order, and an exception partway through stops the loop,
            ' leaving later items unsaved.
            For Each tmpViolation In violations
                tmpFollowupActivity = New FollowupActivity
                With tmpFollowupActivity
                    .VendorId = tmpViolation.VendorId
                    .Type = FollowupActivity.KnownFollowupTypes.Violation
                    .StartDate = startDate
                    .SanctionPoints = tmpViolation.SanctionPoints
                End With
                ' The follow-up must be saved first, because its generated FollowUpActivityId
                ' becomes the violation's own key on the next line, so the two rows share one id.
                SaveFollowupActivityWithUserIDFix(tmpFollowupActivity)
                tmpViolation.ViolationId = tmpFollowupActivity.FollowUpActivityId
                violationType = New ViolationType
                violationType.Category = tmpViolation.Category
                violationType.ViolationTypeId = tmpViolation.ViolationTypeCode
                ' Loading the ViolationType by category and type code supplies DaysToApply, which
                ' sets how long this violation lasts.
                Me.DBHelper.Load(violationType)
                ' Expiration counts from the identified date, not from startDate; for example,
                ' with a DaysToApply of 90 the violation expires 90 days after it was identified.
                tmpViolation.ExpirationDate = tmpViolation.IdentifiedDate.AddDays(violationType.DaysToApply)
                Me.DBHelper.Save(tmpViolation)
                ' Linking happens only after the violation row exists; if it fails while this
                ' method owns the transaction, this item's rows and all earlier ones are rolled
                ' back together.
                SaveRelationship(parentId, tmpViolation.ViolationId, isEvent)
                ' The returned follow-up carries the violation's type code, which is set on it
                ' only after it was saved.
                tmpFollowupActivity.ViolationTypeCode = tmpViolation.ViolationTypeCode
                tmpFol.Add(tmpFollowupActivity)
            Next
            If Not isInTransaction Then DBHelper.CommitTrans()
            Return tmpFol

        Catch ex As Exception
            ' Rollback is skipped when the caller owns the transaction; the exception still
            ' propagates so the caller can roll back the whole unit.
            If Not isInTransaction Then DBHelper.RollbackTrans()
            Throw ex
        Finally
            tmpViolation = Nothing
            If (Not Me.DBHelper.inTransaction AndAlso _
                 Me.DBHelper.DatabaseConnection.State = ConnectionState.Open _
             ) Then Me.DBHelper.DatabaseConnection.Close()
        End Try
    End Function

    ''' <summary>
    ''' Inserts or updates a single violation. A ViolationId of zero creates new follow-up and
    ''' violation rows, links them to ParentId and may add points to the parent event. A nonzero id
    ''' reloads the existing rows and overwrites their fields, but leaves relationships and event
    ''' points alone. The returned follow-up's id is also the violation's id.
    ''' </summary>
    Public Function SaveViolation(ByVal startDate As Date, ByVal ParentId As Integer, ByVal isEvent As Boolean, ByVal Violation As Violation, ByVal NotUsed_followupIds As String, ByVal NotUsed_EventId As Integer, Optional ByVal RequireTransaction As Boolean = True) As FollowupActivity

        Dim tmpFollowupActivity As New FollowupActivity
        Dim tmpViolationType As ViolationType
        Dim vio As Violation
        Dim eventRef As EventRelationship
        Dim followupRef As FollowupRelationship
        Dim tmpVendorEvent As VendorEvent

        Try
            ' With RequireTransaction False, no transaction is begun here, and commit and rollback
            ' are left to the caller.
            If RequireTransaction Then Me.DBHelper.BeginTrans()

            ' For an update, loading first keeps any stored follow-up fields that the block below
            ' does not set.
            If Violation.ViolationId <> 0 Then
                tmpFollowupActivity.FollowUpActivityId = Violation.ViolationId
                Me.DBHelper.Load(tmpFollowupActivity)
            End If
            With tmpFollowupActivity
                .VendorId = Violation.VendorId
                .Type = FollowupActivity.KnownFollowupTypes.Violation
                .ViolationTypeCode = Violation.ViolationTypeCode
                .StartDate = startDate
                .SanctionPoints = Violation.SanctionPoints
                ' Both the create and modify user ids come from the violation's CreateUserId, so
                ' an update also rewrites the creating user.
                .CreateUserId = Violation.CreateUserId
                .ModifyUserId = Violation.CreateUserId
            End With
            SaveFollowupActivityWithUserIDFix(tmpFollowupActivity)
            tmpViolationType = New ViolationType
            ' An empty or Nothing category falls back to ViolationTypeCategory; the stored
            ' violation applies the same rule below, so the lookup and the saved row agree on the
            ' category.
            tmpViolationType.Category = If(String.IsNullOrEmpty(Violation.Category), ViolationTypeCategory, Violation.Category)
            tmpViolationType.ViolationTypeId = Violation.ViolationTypeCode
            Me.DBHelper.Load(tmpViolationType)
            vio = New Violation
            If Violation.ViolationId <> 0 Then
                vio.ViolationId = Violation.ViolationId
                Me.DBHelper.Load(vio)
            End If
            With vio
                ' For a new record this assigns the key generated by the follow-up save; for an
                ' update it equals the id that was just loaded.
                .ViolationId = tmpFollowupActivity.FollowUpActivityId
                .VendorId = Violation.VendorId
                .Category = If(String.IsNullOrEmpty(Violation.Category), ViolationTypeCategory, Violation.Category)
                .ViolationTypeCode = Violation.ViolationTypeCode
                .IdentifiedDate = Violation.IdentifiedDate
                .OccurredDate = Violation.OccurredDate
                .ViolationSource = Violation.ViolationSource
                .SanctionPoints = Violation.SanctionPoints
                .UserId = Violation.UserId
                ' The expiration is recomputed on every save, so a changed IdentifiedDate or
                ' DaysToApply also moves it on update.
                .ExpirationDate = Violation.IdentifiedDate.AddDays(tmpViolationType.DaysToApply)
            End With
            Me.DBHelper.Save(vio)
            ' Violation.ViolationId is still the caller's original value here, not the generated
            ' id, so this tests whether the call began as an insert.
            If (Violation.ViolationId = 0) Then 'Save relationship only if new record
                ' An event parent gets an EventRelationship; any other parent is treated as a
                ' follow-up and gets a FollowupRelationship.
                If (isEvent) Then
                    eventRef = New EventRelationship
                    eventRef.EventId = ParentId
                    eventRef.FollowupActivityId = tmpFollowupActivity.FollowUpActivityId
                    Me.DBHelper.Save(eventRef)
                Else
                    followupRef = New FollowupRelationship
                    followupRef.ParentFollowupActivityId = ParentId
                    followupRef.ChildFollowupActivityId = tmpFollowupActivity.FollowUpActivityId
                    Me.DBHelper.Save(followupRef)
                End If
                If (isEvent) Then
                    tmpVendorEvent = New WIC.Vendor.VendorEvent
                    tmpVendorEvent.EventId = ParentId
                    Me.DBHelper.Load(tmpVendorEvent)
                    ' The link for this call is already saved, so the duplicate check counts this
                    ' violation too. Points are added to the event only when no other violation
                    ' with the same type code is linked to it. Example: an event holding 5 points
                    ' that gains its first violation worth 3 ends at 8; a second violation of that
                    ' type adds nothing.
                    If Not (IsViolationAlreadyExist(ParentId, isEvent, Violation.ViolationTypeCode)) Then
                        tmpVendorEvent.SanctionPoints += Violation.SanctionPoints
                        SaveVendorEventWithUserIDFix(tmpVendorEvent)
                    End If
                End If
            End If

            If RequireTransaction Then Me.DBHelper.CommitTrans()
            Return tmpFollowupActivity

        Catch ex As Exception
            If RequireTransaction Then Me.DBHelper.RollbackTrans()
            Throw ex
        Finally
            If (Not Me.DBHelper.inTransaction AndAlso _
             Me.DBHelper.DatabaseConnection.State = ConnectionState.Open _
         ) Then Me.DBHelper.DatabaseConnection.Close()
        End Try

    End Function

    ''' <summary>
    ''' Counts the parent's linked violations with the given type code and returns True only for a
    ''' count of two or more. SaveViolation calls it after saving the new link, so a count of 1 is
    ''' the new violation alone and returns False, while 2 means one of that type was already
    ''' linked.
    ''' </summary>
    Private Function IsViolationAlreadyExist(ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal violationTypeCode As String) As Boolean
        Dim strSql As String
        Dim count As Int32 = 0
        Try

            ' Event parents are searched through EventRelationship.FollowupActivityId, and
            ' follow-up parents through FollowupRelationship.ChildFollowupActivityId, which
            ' matches how SaveViolation links each kind.
            If (isEvent) Then
                strSql = "SELECT COUNT(*) FROM EventRelationship AS A WHERE (SELECT COUNT(*) FROM Violation AS V WHERE A.FollowupActivityId=V.ViolationId AND V.ViolationTypeId='[ViolationTypeID]')>0 AND EventID=[ParentId]"
            Else
                strSql = "SELECT COUNT(*) FROM FollowupRelationship AS A WHERE (SELECT COUNT(*) FROM Violation AS V WHERE A.ChildFollowupActivityId=V.ViolationId AND V.ViolationTypeId='[ViolationTypeID]')>0 AND ParentFollowupActivityId=[ParentId]"
            End If

            ' Placeholders are filled by text replacement; parentId is an integer, so its string
            ' form goes in unquoted.
            strSql = strSql.Replace("[ParentId]", CStr(parentId))
            ' A Nothing type code becomes an empty string, and single quotes are doubled so that
            ' the value stays inside its quoted SQL literal.
            strSql = strSql.Replace("[ViolationTypeID]", If(violationTypeCode, String.Empty).Replace("'", "''"))
            count = CInt(DBHelper.ExecuteScalar(strSql))
            If (count > 1) Then Return True
            Return False
        Catch ex As Exception
            Throw ex
        Finally
            If (Not Me.DBHelper.inTransaction AndAlso _
            Me.DBHelper.DatabaseConnection.State = ConnectionState.Open _
        ) Then Me.DBHelper.DatabaseConnection.Close()
        End Try

    End Function


    ''' <summary>
    ''' Looks up one violation by id with a search on the violation mapping, and returns the first
    ''' match or Nothing when no row has that id.
    ''' </summary>
    Public Function GetViolation(ByVal violationId As Integer) As Violation
        Dim f As New Filters
        Dim result As Violation
        Dim tmp As New Violations
        Try
            f.Add(New Filter("ViolationId", OperatorType.Equal, violationId), ComparerType.And)
            DBHelper.Search(Mapping.ViolationMapping.GetMappings, tmp, f)

            ' Any matches after the first are ignored.
            If tmp.Count > 0 Then
                result = tmp.Item(0)
            Else
                result = Nothing
            End If
            Return result
        Catch ex As Exception
            Throw ex
        Finally
            f = Nothing
            If (Not Me.DBHelper.inTransaction AndAlso _
            Me.DBHelper.DatabaseConnection.State = ConnectionState.Open _
        ) Then Me.DBHelper.DatabaseConnection.Close()
        End Try
    End Function

    ''' <summary>
    ''' Collects the violations linked to a parent, reading event links when isEvent is set and
    ''' follow-up links otherwise. Each linked follow-up is fetched to check its type, so sanctions,
    ''' fines and other kinds are skipped. The violation is then loaded by the same id, since a
    ''' violation shares its follow-up's key. With no links the result is an empty Violations, not
    ''' Nothing.
    ''' </summary>
    Public Function GetViolations(ByVal parentId As Integer, ByVal isEvent As Boolean) As Violations
        Dim tmpEventsRef As New EventRelationships
        Dim tmpViolations As New Violations
        Dim tmpViolationEvent As New EventRelationship
        Dim tmpFollowupRefs As New FollowupRelationships
        Dim tmpFollowupRef As FollowupRelationship
        Dim fol As FollowupActivity
        Dim vio As Violation

        Try
            If isEvent Then
                tmpEventsRef = Me.GetEventRelationships(parentId)
                ' Guards against both a Nothing result and an empty list from the relationship
                ' lookup.
                If Not tmpEventsRef Is Nothing AndAlso tmpEventsRef.Count > 0 Then
                    For Each tmpViolationEvent In tmpEventsRef
                        fol = GetFollowupActivity(tmpViolationEvent.FollowupActivityId)
                        ' A follow-up that is not found, or is of another type, adds nothing to
                        ' the result.
                        If Not fol Is Nothing AndAlso fol.Type = FollowupActivity.KnownFollowupTypes.Violation Then
                            If tmpViolations Is Nothing Then tmpViolations = New Violations
                            vio = New Violation
                            vio.ViolationId = tmpViolationEvent.FollowupActivityId
                            Me.DBHelper.Load(vio)
                            tmpViolations.Add(vio)
                        End If
                    Next
                End If
            Else
                tmpFollowupRefs = Me.GetFollowupRelationships(parentId)
                If Not tmpFollowupRefs Is Nothing AndAlso tmpFollowupRefs.Count > 0 Then
                    For Each tmpFollowupRef In tmpFollowupRefs
                        fol = GetFollowupActivity(tmpFollowupRef.ChildFollowupActivityId)
                        ' Same type filter as the event branch, applied to the child side of each
                        ' follow-up link.
                        If Not fol Is Nothing AndAlso fol.Type = FollowupActivity.KnownFollowupTypes.Violation Then
                            If tmpViolations Is Nothing Then tmpViolations = New Violations
                            vio = New Violation
                            vio.ViolationId = tmpFollowupRef.ChildFollowupActivityId
                            Me.DBHelper.Load(vio)
                            tmpViolations.Add(vio)
                        End If
                    Next
                End If
            End If
            Return tmpViolations
        Catch ex As Exception
            Throw ex
        Finally
            If (Not Me.DBHelper.inTransaction AndAlso _
            Me.DBHelper.DatabaseConnection.State = ConnectionState.Open _
        ) Then Me.DBHelper.DatabaseConnection.Close()
        End Try

    End Function
#End Region

#Region "Compliance"
    ''' <summary>
    ''' Gathers the violations referenced by monitoring areas in area order, skipping areas whose
    ''' ViolationId is zero. Each id goes through GetViolation, so an id with no matching row adds
    ''' Nothing to the list. Areas without violations yield an empty collection.
    ''' </summary>
    Public Function GetViolationsByArea(ByVal AreasMonitored As MonitoringAreas) As Violations
        Dim vList As New Violations
        Dim v As Violation
        Try
            For Each ma As MonitoringArea In AreasMonitored
                If (ma.ViolationId <> 0) Then
                    v = GetViolation(ma.ViolationId)
                    vList.Add(v)
                End If
            Next
            Return vList
        Finally
            If (Not Me.DBHelper.inTransaction AndAlso _
              Me.DBHelper.DatabaseConnection.State = ConnectionState.Open _
          ) Then Me.DBHelper.DatabaseConnection.Close()
        End Try
    End Function

    ''' <summary>
    ''' Gathers the abuses referenced by monitoring areas in area order, skipping areas whose
    ''' AbuseId is zero and adding whatever GetAbuse returns for the rest.
    ''' </summary>
    Public Function GetAbuses(ByVal AreasMonitored As MonitoringAreas) As Abuses
        Dim result As New Abuses

        Try

            For Each tmpArea As MonitoringArea In AreasMonitored
                If tmpArea.AbuseId <> 0 Then
                    Dim tmpAbuse As Abuse = GetAbuse(tmpArea.AbuseId)
                    result.Add(tmpAbuse)
                End If
            Next
            Return result
        Catch ex As Exception
            Throw ex
        Finally
            If (Not Me.DBHelper.inTransaction AndAlso _
              Me.DBHelper.DatabaseConnection.State = ConnectionState.Open _
          ) Then Me.DBHelper.DatabaseConnection.Close()
        End Try
    End Function
#End Region

#Region "Sanction"
    ''' <summary>
    ''' Records a sanction as a new vendor event rather than as a follow-up. The event carries the
    ''' description, the Sanction type and the sanction's points, and the sanction row is then saved
    ''' under the event's generated id. It always begins and ends its own transaction, creates no
    ''' relationship row, and rolls back both rows on failure.
    ''' </summary>
    Public Function SaveSanctionEvent(ByVal startDate As Date, ByVal eventDescription As String, ByVal sanction As Sanction) As VendorEvent

        Dim tmpVendorEvent As New VendorEvent
        Dim tmpEventRef As New EventRelationship
        Dim tmpFollowupActivity As New FollowupActivity
        Try
            DBHelper.BeginTrans()

            'Create new event entry
            With tmpVendorEvent
                .StartDate = startDate
                .Description = eventDescription
                .Type = VendorEvent.KnownEventTypes.Sanction
                .VendorId = sanction.VendorId
                .SanctionPoints = sanction.Points
            End With
            ' The event must be saved first, because its EventId becomes the SanctionId below.
            SaveVendorEventWithUserIDFix(tmpVendorEvent)

            'Create Sanction entry
            With sanction
                ' Only SanctionId actually changes in this block, since the other assignments
                ' write each property back onto itself; the caller's sanction object is updated in
                ' place and holds the new id after return.
                .SanctionId = tmpVendorEvent.EventId
                .VendorId = sanction.VendorId()
                .Type = sanction.Type
                .AmountAssessed = sanction.AmountAssessed
                .OccurredDate = sanction.OccurredDate
                .Points = sanction.Points
                .Days = sanction.Days
            End With

            Me.DBHelper.Save(sanction)

            DBHelper.CommitTrans()
            Return tmpVendorEvent

        Catch ex As Exception
            Me.DBHelper.RollbackTrans()
            Throw ex
        Finally
            If (Not Me.DBHelper.inTransaction AndAlso _
              Me.DBHelper.DatabaseConnection.State = ConnectionState.Open _
          ) Then Me.DBHelper.DatabaseConnection.Close()
        End Try
    End Function

    ''' <summary>
    ''' Records a sanction as a follow-up under an event or another follow-up. It saves the
    ''' follow-up, then the sanction under the follow-up's id, then the parent link, all within its
    ''' own transaction. The caller's sanction object is left holding the new SanctionId.
    ''' </summary>
    Public Function SaveSanctionFollowup(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal sanction As Sanction) As FollowupActivity
        Dim tmpFollowupActivity As New FollowupActivity
        Dim tmpEventRef As New EventRelationship
        Dim tmpFollowupRef As New FollowupRelationship
        Try
            DBHelper.BeginTrans()

            'Create new followup
            With tmpFollowupActivity
                .VendorId = sanction.VendorId
                .Type = FollowupActivity.KnownFollowupTypes.Sanction
                .StartDate = startDate
                ' Points count only while the sanction is still running, meaning OccurredDate plus
                ' Days must fall after today. A sanction that occurred 10 days ago with Days of 30
                ' keeps its points, while one with Days of 10 ends today and records 0. The
                ' Sanction row itself always keeps its full Points.
                If sanction.OccurredDate.AddDays(sanction.Days) > Date.Today Then
                    .SanctionPoints = sanction.Points
                Else
                    .SanctionPoints = 0
                End If
            End With
            SaveFollowupActivityWithUserIDFix(tmpFollowupActivity)

            'Create Sanction entry
            With sanction
                ' The follow-up's generated id becomes the sanction's key, so the two rows share
                ' one id; the remaining assignments copy each property onto itself.
                .SanctionId = tmpFollowupActivity.FollowUpActivityId
                .VendorId = sanction.VendorId
                .Type = sanction.Type
                .OccurredDate = sanction.OccurredDate
                .AmountAssessed = sanction.AmountAssessed
                .CreateUserId = sanction.CreateUserId
                .Points = sanction.Points
                .Days = sanction.Days
            End With
            Me.DBHelper.Save(sanction)

            'Following code deals with relationships of event or followup to Sanction
            If isEvent Then
                ' An event parent gets an EventRelationship; otherwise parentId is taken as a
                ' follow-up id and is linked as the parent in a FollowupRelationship.
                tmpEventRef.EventId = parentId
                tmpEventRef.FollowupActivityId = tmpFollowupActivity.FollowUpActivityId
                Me.DBHelper.Save(tmpEventRef)
            Else
                tmpFollowupRef.ParentFollowupActivityId = parentId
                tmpFollowupRef.ChildFollowupActivityId = tmpFollowupActivity.FollowUpActivityId
                Me.DBHelper.Save(tmpFollowupRef)
            End If

            DBHelper.CommitTrans()
            Return tmpFollowupActivity
        Catch ex As Exception
            Me.DBHelper.RollbackTrans()
            Throw ex
        Finally
            If (Not Me.DBHelper.inTransaction AndAlso _
              Me.DBHelper.DatabaseConnection.State = ConnectionState.Open _
          ) Then Me.DBHelper.DatabaseConnection.Close()
        End Try
    End Function

    ''' <summary>
    ''' Loads a sanction by id, with no found check unlike GetComplaint, and returns the object in
    ''' whatever state Load leaves it.
    ''' </summary>
    Public Function GetSanction(ByVal sanctionId As Integer) As Sanction
        Dim result As New Sanction
        Try
            result.SanctionId = sanctionId
            Me.DBHelper.Load(result)

            Return result
        Catch ex As Exception
            Throw ex
        Finally
            If (Not Me.DBHelper.inTransaction AndAlso _
               Me.DBHelper.DatabaseConnection.State = ConnectionState.Open _
           ) Then Me.DBHelper.DatabaseConnection.Close()
        End Try
    End Function
#End Region

#Region "Fine"
    ''' <summary>
    ''' Same pattern as GetSanction: the id is set on a fresh Fine, Load fills it, and the object is
    ''' returned without a found check.
    ''' </summary>
    Public Function GetFine(ByVal fineId As Integer) As Fine
        Dim result As New Fine
        Try
            result.FineId = fineId
            Me.DBHelper.Load(result)

            Return result
        Catch ex As Exception
            Throw ex
        Finally
            If (Not Me.DBHelper.inTransaction AndAlso _
               Me.DBHelper.DatabaseConnection.State = ConnectionState.Open _
           ) Then Me.DBHelper.DatabaseConnection.Close()
        End Try
    End Function

    ''' <summary>
    ''' Records a fine as a follow-up linked to its parent event or follow-up, in the same
    ''' follow-up, detail row, link order as the other follow-up saves. Unlike sanction and
    ''' violation follow-ups, no SanctionPoints are set on this follow-up.
    ''' </summary>
    Public Function SaveFine(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal fine As Fine) As FollowupActivity
        Dim tmpFollowupActivity As New FollowupActivity
        Dim tmpEventRef As New EventRelationship
        Dim tmpFollowupRef As New FollowupRelationship
        Try
            DBHelper.BeginTrans()

            'Create new followup
            With tmpFollowupActivity
                .VendorId = fine.VendorId
                .Type = FollowupActivity.KnownFollowupTypes.Fine
                .StartDate = startDate
            End With
            SaveFollowupActivityWithUserIDFix(tmpFollowupActivity)

            'Create Fine entry
            With fine
                ' Only FineId changes in this block, since the other assignments copy each
                ' property onto itself; the caller's fine ends up holding the new id.
                .FineId = tmpFollowupActivity.FollowUpActivityId
                .ReceivedAmount = fine.ReceivedAmount
                .ReceivedDate = fine.ReceivedDate
                .VendorId = fine.VendorId
            End With

            Me.DBHelper.Save(fine)

            'Following code deals with relationships of event or followup to Fine
            If isEvent Then
                tmpEventRef.EventId = parentId
                tmpEventRef.FollowupActivityId = tmpFollowupActivity.FollowUpActivityId
                Me.DBHelper.Save(tmpEventRef)
            Else
                tmpFollowupRef.ParentFollowupActivityId = parentId
                tmpFollowupRef.ChildFollowupActivityId = tmpFollowupActivity.FollowUpActivityId
                Me.DBHelper.Save(tmpFollowupRef)
            End If

            DBHelper.CommitTrans()
            Return tmpFollowupActivity
        Catch ex As Exception
            Me.DBHelper.RollbackTrans()
            Throw ex
        Finally
            If (Not Me.DBHelper.inTransaction AndAlso _
              Me.DBHelper.DatabaseConnection.State = ConnectionState.Open _
          ) Then Me.DBHelper.DatabaseConnection.Close()
        End Try
    End Function
#End Region

#Region "Complaint"

    ''' <summary>
    ''' Loads a complaint by id and returns Nothing when IsNew is still True after Load, which is
    ''' treated as no stored row. It is the only Load-based getter here that checks this.
    ''' </summary>
    Public Function GetComplaint(ByVal complaintId As Integer) As Complaint

        Dim result As New Complaint
        Try
            result.ComplaintId = complaintId
            Me.DBHelper.Load(result)
            If result.IsNew = False Then
                Return result
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Throw ex
        Finally
            If (Not Me.DBHelper.inTransaction AndAlso _
             Me.DBHelper.DatabaseConnection.State = ConnectionState.Open _
         ) Then Me.DBHelper.DatabaseConnection.Close()
        End Try

    End Function

    ''' <summary>
    ''' Loads a resolved complaint by id with no found check, so the result is returned in whatever
    ''' state Load leaves it.
    ''' </summary>
    Public Function GetResolvedComplaint(ByVal resolvedComplaintId As Integer) As ResolvedComplaint
        Dim result As New ResolvedComplaint
        Try

            result.ResolvedComplaintId = resolvedComplaintId
            Me.DBHelper.Load(result)

        Catch ex As Exception
            Throw ex
        Finally
            If (Not Me.DBHelper.inTransaction AndAlso _
             Me.DBHelper.DatabaseConnection.State = ConnectionState.Open _
         ) Then Me.DBHelper.DatabaseConnection.Close()
        End Try

        Return result
    End Function

    ''' <summary>
    ''' Records a resolved complaint as a follow-up under a parent, saving the follow-up, the detail
    ''' row and the link in that order inside its own transaction.
    ''' </summary>
    Public Function SaveResolvedComplaint(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal resolvedComplaint As ResolvedComplaint) As FollowupActivity
        Dim tmpFollowupActivity As New FollowupActivity
        Dim tmpEventRef As New EventRelationship
        Dim tmpFollowupRef As New FollowupRelationship
        Try
            DBHelper.BeginTrans()

            'Create new followup
            With tmpFollowupActivity
                .VendorId = resolvedComplaint.VendorId
                .Type = FollowupActivity.KnownFollowupTypes.ResolvedComplaint
                .StartDate = startDate
            End With
            SaveFollowupActivityWithUserIDFix(tmpFollowupActivity)

            'Create Complaint entry
            With resolvedComplaint
                ' The resolved complaint takes the follow-up's id as its key. Its VendorId is read
                ' back from the follow-up, which got it from this same object, so the value does
                ' not change.
                .ResolvedComplaintId = tmpFollowupActivity.FollowUpActivityId
                .ResolvedDate = resolvedComplaint.ResolvedDate
                .VendorId = tmpFollowupActivity.VendorId


            End With
            Me.DBHelper.Save(resolvedComplaint)

            'Following code deals with relationships of event or followup to Resolved Complaint
            If isEvent Then
                ' Links the new follow-up under the event; the Else branch links it under a parent
                ' follow-up instead.
                tmpEventRef.EventId = parentId
                tmpEventRef.FollowupActivityId = tmpFollowupActivity.FollowUpActivityId
                Me.DBHelper.Save(tmpEventRef)
            Else
                tmpFollowupRef.ParentFollowupActivityId = parentId
                tmpFollowupRef.ChildFollowupActivityId = tmpFollowupActivity.FollowUpActivityId
                Me.DBHelper.Save(tmpFollowupRef)
            End If

            DBHelper.CommitTrans()
            Return tmpFollowupActivity
        Catch ex As Exception
            Me.DBHelper.RollbackTrans()
            Throw ex
        Finally
            If (Not Me.DBHelper.inTransaction AndAlso _
              Me.DBHelper.DatabaseConnection.State = ConnectionState.Open _
          ) Then Me.DBHelper.DatabaseConnection.Close()
        End Try
    End Function

#End Region

#Region "Corrective Action"

    ''' <summary>
    ''' Records a corrective action as a follow-up under parentId, with parentIsAnEvent choosing
    ''' between an event link and a follow-up link. Apart from receiving the generated
    ''' CorrectiveActionID, the caller's object is saved exactly as given.
    ''' </summary>
    Public Function SaveCorrectiveAction(ByVal startDate As Date, ByVal parentId As Integer, ByVal parentIsAnEvent As Boolean, ByVal correctiveAction As CorrectiveAction) As FollowupActivity
        Dim tmpFollowupActivity As New FollowupActivity
        Dim tmpEventRef As New EventRelationship
        Dim tmpFollowupRef As New FollowupRelationship
        Try
            DBHelper.BeginTrans()

            'Create new followup
            With tmpFollowupActivity
                .VendorId = correctiveAction.VendorID
                .Type = FollowupActivity.KnownFollowupTypes.CorrectiveAction
                .StartDate = startDate
            End With
            ' Must come before the corrective action save, which needs the generated id as its
            ' key.
            SaveFollowupActivityWithUserIDFix(tmpFollowupActivity)

            'Create Corrective Action entry
            correctiveAction.CorrectiveActionID = tmpFollowupActivity.FollowUpActivityId
            Me.DBHelper.Save(correctiveAction)

            'Following code deals with relationships of event or followup to Corrective Action
            If parentIsAnEvent Then
                tmpEventRef.EventId = parentId
                tmpEventRef.FollowupActivityId = tmpFollowupActivity.FollowUpActivityId
                Me.DBHelper.Save(tmpEventRef)
            Else
                tmpFollowupRef.ParentFollowupActivityId = parentId
                tmpFollowupRef.ChildFollowupActivityId = tmpFollowupActivity.FollowUpActivityId
                Me.DBHelper.Save(tmpFollowupRef)
            End If

            DBHelper.CommitTrans()
            Return tmpFollowupActivity
        Catch ex As Exception
            Me.DBHelper.RollbackTrans()
            Throw ex
        Finally
            If (Not Me.DBHelper.inTransaction AndAlso _
              Me.DBHelper.DatabaseConnection.State = ConnectionState.Open _
          ) Then Me.DBHelper.DatabaseConnection.Close()
        End Try
    End Function

    ''' <summary>
    ''' Loads a corrective action by id with no found check; the caller gets the object back in
    ''' whatever state Load leaves it.
    ''' </summary>
    Public Function GetCorrectiveAction(ByVal CorrectiveActionId As Integer) As CorrectiveAction

        Dim result As New CorrectiveAction
        Try
            result.CorrectiveActionID = CorrectiveActionId
            Me.DBHelper.Load(result)
        Catch ex As Exception
            Throw ex
        Finally
            If (Not Me.DBHelper.inTransaction AndAlso _
              Me.DBHelper.DatabaseConnection.State = ConnectionState.Open _
          ) Then Me.DBHelper.DatabaseConnection.Close()
        End Try

        Return result
    End Function

    ''' <summary>
    ''' Deletes a corrective action by id through the shared modDBHelper routine, passing a fresh
    ''' object that carries only the id. It begins no transaction and has no Catch, so any failure
    ''' propagates to the caller as is.
    ''' </summary>
    Public Sub DeleteCorrectiveAction(ByVal CorrectiveActionId As Integer)
        Try
            Dim b As New CorrectiveAction
            b.CorrectiveActionID = CorrectiveActionId
            WIC.Common.modDBHelper.DeleteBeforeLoad(DBHelper, b)
        Finally
            If (Not Me.DBHelper.inTransaction AndAlso _
              Me.DBHelper.DatabaseConnection.State = ConnectionState.Open _
          ) Then Me.DBHelper.DatabaseConnection.Close()
        End Try

    End Sub


#End Region

#Region "Corrective Action Plan"

    ''' <summary>
    ''' Records a corrective action plan the same way SaveCorrectiveAction records a corrective
    ''' action: the follow-up first, then the plan under the follow-up's id, then the parent link,
    ''' all committed or rolled back together.
    ''' </summary>
    Public Function SaveCorrectiveActionPlan(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal correctiveActionPlan As CorrectiveActionPlan) As FollowupActivity
        Dim tmpFollowupActivity As New FollowupActivity
        Dim tmpEventRef As New EventRelationship
        Dim tmpFollowupRef As New FollowupRelationship
        Try
            DBHelper.BeginTrans()

            'Create new followup
            With tmpFollowupActivity
                .VendorId = correctiveActionPlan.VendorID
                .Type = FollowupActivity.KnownFollowupTypes.CorrectiveActionPlan
                .StartDate = startDate
            End With
            SaveFollowupActivityWithUserIDFix(tmpFollowupActivity)

            'Create Corrective Action Plan entry
            correctiveActionPlan.CorrectiveActionPlanID = tmpFollowupActivity.FollowUpActivityId
            Me.DBHelper.Save(correctiveActionPlan)

            'Following code deals with relationships of event or followup to Corrective Action Plan
            If isEvent Then
                tmpEventRef.EventId = parentId
                tmpEventRef.FollowupActivityId = tmpFollowupActivity.FollowUpActivityId
                Me.DBHelper.Save(tmpEventRef)
            Else
                tmpFollowupRef.ParentFollowupActivityId = parentId
                tmpFollowupRef.ChildFollowupActivityId = tmpFollowupActivity.FollowUpActivityId
                Me.DBHelper.Save(tmpFollowupRef)
            End If

            DBHelper.CommitTrans()
            Return tmpFollowupActivity
        Catch ex As Exception
            Me.DBHelper.RollbackTrans()
            Throw ex
        Finally
            If (Not Me.DBHelper.inTransaction AndAlso _
              Me.DBHelper.DatabaseConnection.State = ConnectionState.Open _
          ) Then Me.DBHelper.DatabaseConnection.Close()
        End Try
    End Function

    ''' <summary>
    ''' Loads a plan by id with no found check, the same as GetCorrectiveAction.
    ''' </summary>
    Public Function GetCorrectiveActionPlan(ByVal CorrectiveActionPlanId As Integer) As CorrectiveActionPlan

        Dim result As New CorrectiveActionPlan
        Try
            result.CorrectiveActionPlanID = CorrectiveActionPlanId
            Me.DBHelper.Load(result)
        Catch ex As Exception
            Throw ex
        Finally
            If (Not Me.DBHelper.inTransaction AndAlso _
              Me.DBHelper.DatabaseConnection.State = ConnectionState.Open _
          ) Then Me.DBHelper.DatabaseConnection.Close()
        End Try

        Return result
    End Function

    ''' <summary>
    ''' Deletes a plan by id through the shared modDBHelper routine, passing a fresh object that
    ''' carries only the id; like DeleteCorrectiveAction, it begins no transaction and lets
    ''' exceptions propagate.
    ''' </summary>
    Public Sub DeleteCorrectiveActionPlan(ByVal CorrectiveActionPlanId As Integer)
        Try
            Dim b As New CorrectiveActionPlan
            b.CorrectiveActionPlanID = CorrectiveActionPlanId
            WIC.Common.modDBHelper.DeleteBeforeLoad(DBHelper, b)
        Finally
            If (Not Me.DBHelper.inTransaction AndAlso _
              Me.DBHelper.DatabaseConnection.State = ConnectionState.Open _
          ) Then Me.DBHelper.DatabaseConnection.Close()
        End Try

    End Sub


#End Region


End Class
