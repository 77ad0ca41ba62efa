' Saves wholesalers, corporate parents, probations and monitoring visits, and loads probations and
' visits, all through the shared DBHelper. Saving a probation or a monitoring visit happens inside
' one DBHelper transaction. That transaction first writes a parent record (a follow-up activity or
' an event) and then reuses its new id as the key of the probation or visit and of its child rows.
' Each method ends with the same Finally block. It closes the shared connection only when no
' transaction is open, so a call made inside a caller's transaction leaves the connection to that
' caller.
Imports Microsoft.VisualBasic
Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Threading
Imports WIC.Utilities
Imports WIC.Common
Imports WIC.Vendor.BusinessObjects
Imports WIC.Vendor.Mapping
Imports DRALENIA.BPDS.BusinessObject
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Security
Imports WIC.LocalCache

Partial Public Class VendorManager
    Inherits BusinessManagerBase

#Region " Public Methods "

    ''' <summary>
    ''' Add the specified wholesaler to the database, or update the information for an existing wholesaler.
    ''' </summary>
    Public Function SaveWholesaler(ByVal wholesaler As Wholesaler, ByVal formula As Boolean, ByVal grocery As Boolean, _
                                   ByVal milk As Boolean, ByVal pharmacy As Boolean) As Wholesaler
        Try
            Dim cmd As String
            Dim typeid As Integer

            ' WholesalerId 0 marks a new wholesaler, which is saved as passed. For a new
            ' wholesaler, the type rows below use whatever WholesalerId holds after this Save.
            If wholesaler.WholesalerId = 0 Then
                'New wholesaler
                DBHelper.Save(wholesaler)
            Else
                ' An existing wholesaler is loaded fresh by id and only the listed fields are
                ' copied onto it. Stored columns that are not copied keep their database values.
                Dim wholesalerToSave As Wholesaler
                'Get old wholesaler, update it, save it.
                wholesalerToSave = New Wholesaler
                wholesalerToSave.WholesalerId = wholesaler.WholesalerId
                DBHelper.Load(wholesalerToSave)

                wholesalerToSave.Address1 = wholesaler.Address1
                wholesalerToSave.Address2 = wholesaler.Address2
                wholesalerToSave.City = wholesaler.City
                wholesalerToSave.ContactFirstName = wholesaler.ContactFirstName
                wholesalerToSave.ContactLastName = wholesaler.ContactLastName
                wholesalerToSave.ContactSalutation = wholesaler.ContactSalutation
                wholesalerToSave.ContactTitle = wholesaler.ContactTitle
                wholesalerToSave.Name = wholesaler.Name
                wholesalerToSave.StateCode = wholesaler.StateCode
                wholesalerToSave.Telephone = wholesaler.Telephone
                wholesalerToSave.ZipCode = wholesaler.ZipCode
                wholesalerToSave.LicenseNumber = wholesaler.LicenseNumber

                ' The loaded copy is saved, but the method still returns the wholesaler that was
                ' passed in.
                DBHelper.Save(wholesalerToSave)
            End If
            ' Every WholesalerType row for this wholesaler is deleted before the flags are
            ' applied. The flags therefore replace the stored types: passing all four as False
            ' leaves the wholesaler with no type rows.
            cmd = "DELETE FROM WholesalerType WHERE WholesalerID = " & wholesaler.WholesalerId
            DBHelper.ExecuteNonQuery(cmd)
            If formula Then

                ' GetNextValue returns the next key for WholesalerType through its OUTPUT
                ' parameter, and the trailing select makes it the scalar result. Single quotes in
                ' the user name are doubled so it stays one SQL literal, e.g. O'Neil becomes
                ' O''Neil.
                typeid = CInt(DBHelper.ExecuteScalar("declare @id numeric(10,0); exec GetNextValue 'WholesalerType', '" & Replace(DBHelper.User, "'", "''") & "', @id OUTPUT; select @id;"))
                ' Formula is stored as type code 3, grocery as 1, milk as 4 and pharmacy as 2.
                ' Each checked flag adds one row, so all four checked give four rows.
                cmd = "INSERT INTO WHOLESALERTYPE (wholesalertypeid, wholesalerid, WholesalerType, CreateUserid, CreateDTTM, ModifyUserid, ModifyDTTM) VALUES (" & typeid & ", " & wholesaler.WholesalerId & ", " & 3 & ", '" & Replace(DBHelper.User, "'", "''") & "', getdate(), NULL, NULL)"
                DBHelper.ExecuteNonQuery(cmd)
            End If
            If grocery Then

                typeid = CInt(DBHelper.ExecuteScalar("declare @id numeric(10,0); exec GetNextValue 'WholesalerType', '" & Replace(Thread.CurrentPrincipal.Identity.Name, "'", "''") & "', @id OUTPUT; select @id;"))
                cmd = "INSERT INTO WHOLESALERTYPE (wholesalertypeid, wholesalerid, WholesalerType, CreateUserid, CreateDTTM, ModifyUserid, ModifyDTTM) VALUES (" & typeid & ", " & wholesaler.WholesalerId & ", " & 1 & ", '" & Replace(DBHelper.User, "'", "''") & "', getdate(), NULL, NULL)"
                DBHelper.ExecuteNonQuery(cmd)
            End If
            If milk Then

                typeid = CInt(DBHelper.ExecuteScalar("declare @id numeric(10,0); exec GetNextValue 'WholesalerType', '" & Replace(Thread.CurrentPrincipal.Identity.Name, "'", "''") & "', @id OUTPUT; select @id;"))
                cmd = "INSERT INTO WHOLESALERTYPE (wholesalertypeid, wholesalerid, WholesalerType, CreateUserid, CreateDTTM, ModifyUserid, ModifyDTTM) VALUES (" & typeid & ", " & wholesaler.WholesalerId & ", " & 4 & ", '" & Replace(DBHelper.User, "'", "''") & "', getdate(), NULL, NULL)"
                DBHelper.ExecuteNonQuery(cmd)
            End If
            If pharmacy Then
                typeid = CInt(DBHelper.ExecuteScalar("declare @id numeric(10,0); exec GetNextValue 'WholesalerType', '" & Replace(Thread.CurrentPrincipal.Identity.Name, "'", "''") & "', @id OUTPUT; select @id;"))
                cmd = "INSERT INTO WHOLESALERTYPE (wholesalertypeid, wholesalerid, WholesalerType, CreateUserid, CreateDTTM, ModifyUserid, ModifyDTTM) VALUES (" & typeid & ", " & wholesaler.WholesalerId & ", " & 2 & ", '" & Replace(DBHelper.User, "'", "''") & "', getdate(), NULL, NULL)"
                DBHelper.ExecuteNonQuery(cmd)
            End If

        Catch ex As Exception
            Throw ex
        Finally
            ' Closing only outside a transaction keeps the connection open for a caller such as
            ' SaveProbation, whose later calls still need it before commit.
            If (Not DBHelper.inTransaction) AndAlso (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return wholesaler
    End Function

    Public Function SaveCorporateParent(ByVal corporateParent As CorporateParent) As CorporateParent
        ' The corporate parent is loaded by id and then overwritten with six fields, so any other
        ' stored columns survive the save.
        Dim savedCorporateParent As CorporateParent = New CorporateParent
        Try
            savedCorporateParent.CorporateParentId = corporateParent.CorporateParentId
            DBHelper.Load(savedCorporateParent)

            With savedCorporateParent
                .Name = corporateParent.Name
                .FederalTaxNumber = corporateParent.FederalTaxNumber
                .Telephone = corporateParent.Telephone
                .FaxNumber = corporateParent.FaxNumber
                .EmailAddress = corporateParent.EmailAddress
                .HeadquarterId = corporateParent.HeadquarterId
            End With

            ' The saved record is the reloaded copy, and that copy is what the method returns, not
            ' the argument.
            DBHelper.Save(savedCorporateParent)

            Dim manager As New SystemManager
            ' Addresses and contacts are saved by SystemManager after the parent row. No
            ' transaction spans the two saves, so a failure here leaves the parent row already
            ' saved.
            manager.SaveAddressesAndContacts(corporateParent.AddressesAndContacts)
        Catch ex As Exception
            Throw ex
        Finally
            If (Not DBHelper.inTransaction) AndAlso (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return savedCorporateParent
    End Function

    Public Function GetProbation(ByVal probationId As Integer) As Probation
        Try
            Dim loadedProbation As New Probation

            loadedProbation.ProbationId = probationId
            ' The probation row is loaded by its id, and its reasons are then loaded separately by
            ' the same id.
            DBHelper.Load(loadedProbation)

            loadedProbation.Reasons = GetProbationReasons(probationId)

            Return loadedProbation
        Catch ex As Exception
            Throw ex
        Finally
            If (Not DBHelper.inTransaction) AndAlso (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    Public Function SaveProbation(ByVal startDate As Date, ByVal parentId As Integer, ByVal isParentEvent As Boolean, ByVal probation As Probation) As FollowupActivity
        Dim fa As New FollowupActivity
        Dim vendor As Vendor_App
        Dim statusFilters As New Filters
        Dim status As New DictionaryListItem

        Try
            ' Everything from the status change to the reasons commits or rolls back together.
            DBHelper.BeginTrans()

            'Create a new followup activity
            With fa
                ' The follow-up activity is built first because its id becomes the probation's id.
                .VendorId = probation.VendorId
                .StartDate = startDate
                .Type = FollowupActivitiesTypeEnum.Probation
            End With

            'Update VENDOR_APP current status to show probation
            vendor = New Vendor_App
            vendor = GetVendor(probation.VendorId)
            ' The status is chosen by its dictionary description "Probation". The first match
            ' supplies the ExternalID stored as the vendor's current status.
            statusFilters.Add(New Filter("Description", OperatorType.Equal, "Probation"), ComparerType.And)
            status = LocalCache.Dictionary.GetList(LocalCache.Dictionary.DictionaryCategoryEnum.dcStatus, False, False).Search(statusFilters)(0)
            vendor.CurrentStatus = status.ExternalID
            ' The vendor's status changes inside the same transaction, so a later failure rolls it
            ' back with the rest.
            SaveVendor_App(vendor)

            'Save new probation and link to followup event
            fa = SaveFollowupActivity(fa)
            ' The probation shares its key with its follow-up activity, so ProbationId can only be
            ' set after SaveFollowupActivity returns.
            probation.ProbationId = fa.FollowUpActivityId
            ' The new follow-up is linked to parentId. isParentEvent is passed through to
            ' SaveRelationship unchanged.
            SaveRelationship(parentId, fa.FollowUpActivityId, isParentEvent)
            DBHelper.Save(probation)

            'Save any reasons given for probation
            For Each reason As ProbationReason In probation.Reasons
                ' Each reason is stamped with the new ProbationId before the collection is saved,
                ' so none keeps a stale or zero key.
                reason.ProbationId = probation.ProbationId
            Next
            DBHelper.Save(probation.Reasons)

            DBHelper.CommitTrans()
            Return fa
        Catch ex As Exception
            ' Rollback undoes the vendor status, follow-up, relationship and probation rows
            ' written so far, and then the exception is rethrown.
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            status = Nothing
            statusFilters = Nothing
            If (Not DBHelper.inTransaction) AndAlso (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    Public Function GetMonitoringVisit(ByVal monitoringVisitId As Integer) As MonitoringVisit
        Dim visit As New MonitoringVisit

        Try
            visit.MonitoringVisitId = monitoringVisitId
            DBHelper.Load(visit)
            ' Areas monitored must be loaded before violations and abuses, because both of those
            ' are looked up from the loaded areas rather than from the visit id.
            visit.AreasMonitored = GetMonitoringAreas(monitoringVisitId)
            visit.RepsInterviewed = GetInterviewedReps(monitoringVisitId)
            visit.ReasonsForVisit = GetMonitoringVisitReasons(monitoringVisitId)
            visit.Violations = GetViolationsByArea(visit.AreasMonitored)
            visit.Abuses = GetAbuses(visit.AreasMonitored)
        Catch ex As Exception
            Throw ex
        Finally
            If (Not DBHelper.inTransaction) AndAlso (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return visit
    End Function

    Public Function SaveMonitoringVisitEvent(ByVal startDate As Date, ByVal description As String, ByVal eventType As String, ByVal monitoringVisit As MonitoringVisit) As VendorEvent
        Dim event_app As New VendorEvent
        Dim sanctionTotal As Integer = 0
        Dim newActivities As New FollowupActivities

        ' The transaction opens before the Try, so every step below and the final commit or
        ' rollback run inside it.
        DBHelper.BeginTrans()

        Try
            'Insert into EVENT and save EventId to Visit
            With event_app
                .VendorId = monitoringVisit.VendorId
                .StartDate = startDate
                .Description = description
                .Type = eventType

                ' The event's sanction points are the sum over all visit violations. For example,
                ' violations of 5 and 10 points give the event 15. Each violation is also dated to
                ' the event's start date.
                If monitoringVisit.Violations.Count > 0 Then
                    ' Update Sanction Points for the event
                    Dim sanctionedViolation As Violation
                    For Each sanctionedViolation In monitoringVisit.Violations
                        sanctionTotal += sanctionedViolation.SanctionPoints
                        sanctionedViolation.OccurredDate = startDate
                    Next
                    .SanctionPoints = sanctionTotal
                End If

                .CreateUserId = monitoringVisit.CreateUserId
                .ModifyUserId = monitoringVisit.ModifyUserId
            End With

            ' MonitoringVisitId 0 means a new visit. Otherwise the id names an existing event that
            ' is updated.
            If monitoringVisit.MonitoringVisitId = 0 Then
                ' Inserting new event and visit

                SaveEvent(event_app)
                ' The visit shares its key with the event, so SaveEvent must run before the visit
                ' and its child rows are written.
                monitoringVisit.MonitoringVisitId = event_app.EventId
                DBHelper.Save(monitoringVisit)

                'Save any reasons for visit given
                For Each reason As MonitoringVisitReason In monitoringVisit.ReasonsForVisit
                    reason.MonitoringVisitId = event_app.EventId
                Next
                DBHelper.Save(monitoringVisit.ReasonsForVisit)

                'Save the Reps Interviewed
                For Each rep As InterviewedRep In monitoringVisit.RepsInterviewed
                    rep.MonitoringVisitId = event_app.EventId
                Next
                DBHelper.Save(monitoringVisit.RepsInterviewed)

                'Save any violations
                If monitoringVisit.Violations.Count > 0 Then
                    ' Violations are saved as follow-ups of the new event. The activities returned
                    ' become the start of the list attached to the returned event.
                    newActivities = SaveViolations(startDate, event_app.EventId, True, monitoringVisit.Violations, True)
                End If

                'Save any abuses
                If monitoringVisit.Abuses.Count > 0 Then
                    Dim monitoringAreas As New MonitorAreas
                    Dim localData As New LocalCache.LocalReferenceData

                    'Loop through the Abuses and save each one as a followup event if checkbox was checked.
                    localData.GetData(LocalReferenceData.TableEnum.MonitorArea, MonitorAreaMapping.GetMappings, monitoringAreas, Nothing, False)
                    For Each notedAbuse As Abuse In monitoringVisit.Abuses
                        'For new abuses, the monitoringArea.ID comes to us from the form as
                        'a string from a radio button selection of Monitored on this visit
                        If notedAbuse.AbuseId = 0 AndAlso _
                           Not String.IsNullOrEmpty(notedAbuse.MonitorAreaID) Then

                            Dim fa As FollowupActivity = SaveAbuseNoted(startDate, event_app.EventId, True, notedAbuse)
                            If Not fa Is Nothing Then
                                newActivities.Add(fa)
                                ' The area records the AbuseId read after SaveAbuseNoted, so the
                                ' area save at the end carries the link.
                                monitoringVisit.AreasMonitored.SaveAbuseID(CInt(notedAbuse.MonitorAreaID), notedAbuse.AbuseId)
                            End If
                        End If
                    Next

                End If
                Dim relationships As EventRelationships
                ' The event's relationships are read back after the violations are saved. This
                ' recovers the id of each violation follow-up for its area.
                relationships = GetEventRelationships(event_app.EventId)
                For Each er As EventRelationship In relationships
                    'Using the FollowupActivityId (which is also the ViolationId)
                    'get a reference for the violation.
                    Dim fa As FollowupActivity = GetFollowupActivity(er.FollowupActivityId)
                    If Not fa Is Nothing Then
                        If fa.Type = FollowupActivitiesTypeEnum.ViolationFound Then
                            Dim v As Violation = GetViolation(er.FollowupActivityId)
                            If Not v Is Nothing Then
                                ' The area whose type matches the violation's ViolationTypeCode
                                ' receives the ViolationId.
                                monitoringVisit.AreasMonitored.SaveViolationID(v.ViolationTypeCode, v.ViolationId)
                            End If
                        End If
                    End If
                Next

                'Save the areas monitored (with violationIDs)
                For Each area As MonitoringArea In monitoringVisit.AreasMonitored
                    area.MonitoringVisitId = event_app.EventId
                Next
                DBHelper.Save(monitoringVisit.AreasMonitored)

                DBHelper.CommitTrans()

                ' The new follow-up activities are attached only after the commit succeeds.
                event_app.FollowupActivities = newActivities
            Else
                'Updating existing event and visit
                event_app.EventId = monitoringVisit.MonitoringVisitId
                ' event_app is new (saving it would insert a second event), so the stored one is updated.
                Dim storedEvent As VendorEvent = GetEvent(event_app.EventId)
                ' Only the start date and description of the stored event change here. The
                ' sanction total computed above is not written; sanction changes are applied as
                ' differences further down.
                storedEvent.StartDate = startDate
                storedEvent.Description = description
                SaveVendorEventWithUserIDFix(storedEvent)
                monitoringVisit.MonitoringVisitId = event_app.EventId
                ' The visit keeps the event id as its key when it is updated.
                DBHelper.Save(monitoringVisit)

                'Save any reasons for visit given
                For Each reason As MonitoringVisitReason In monitoringVisit.ReasonsForVisit
                    reason.MonitoringVisitId = event_app.EventId
                Next
                DBHelper.Save(monitoringVisit.ReasonsForVisit)

                Dim ir As InterviewedRep

                'Save the Reps Interviewed
                For Each rep As InterviewedRep In monitoringVisit.RepsInterviewed
                    rep.MonitoringVisitId = event_app.EventId

                    'Load the InterviewedRep record
                    ir = New InterviewedRep
                    ir.MonitoringVisitId = rep.MonitoringVisitId
                    ir.InterviewedRepId = rep.InterviewedRepId
                    DBHelper.Load(ir)

                    'update the InterviewedRep record
                    ir.Title = rep.Title
                    ir.FirstName = rep.FirstName
                    ir.LastName = rep.LastName

                    'Save the InterviewedRep record
                    DBHelper.Save(ir)
                Next

                'Save any violations
                Dim existingViolation As Violation
                Dim fa As FollowupActivity

                For Each visitViolation As Violation In monitoringVisit.Violations
                    fa = Nothing
                    ' A violation id with no stored violation is treated as new and saved as a
                    ' follow-up of this event. Its area is linked by the follow-up's id.
                    existingViolation = GetViolation(visitViolation.ViolationId)
                    If existingViolation Is Nothing Then

                        fa = SaveViolation(startDate, event_app.EventId, True, visitViolation, String.Empty, 0, False)
                        If Not fa Is Nothing Then
                            event_app.FollowupActivities.Add(fa)
                            monitoringVisit.AreasMonitored.SaveViolationID(visitViolation.ViolationTypeCode, fa.FollowUpActivityId)

                        End If
                    Else
                        ' An existing violation is saved as edited. Its follow-up's sanction
                        ' points are then compared with the edited value.
                        DBHelper.Save(visitViolation)

                        ' See if sanction points were changed, and if so, save them in the FA for the violation
                        ' It might be changed in Change Followup or in the Recategorize process
                        Dim vf As FollowupActivity

                        vf = GetFollowupActivity(existingViolation.ViolationId)
                        If Not vf Is Nothing Then
                            If vf.SanctionPoints <> visitViolation.SanctionPoints Then
                                ' The event total moves by the change (SaveViolation adds, DeleteEventFollowup subtracts).
                                storedEvent = GetEvent(event_app.EventId)
                                ' If the follow-up holds 5 points and the violation now has 8, the
                                ' event total rises by 3. The follow-up is then set to 8, so
                                ' saving again adds nothing.
                                storedEvent.SanctionPoints += visitViolation.SanctionPoints - vf.SanctionPoints
                                SaveVendorEventWithUserIDFix(storedEvent)
                                vf.SanctionPoints = visitViolation.SanctionPoints
                                DBHelper.Save(vf)
                            End If
                        End If
                    End If
                Next

                'Remove Violation links from areas no longer having violations
                For Each area As MonitoringArea In monitoringVisit.AreasMonitored
                    ' An area that is no longer flagged but still holds a ViolationId has that
                    ' follow-up removed. Its id is cleared so the final area save stores 0.
                    If area.ViolationFound = False AndAlso area.ViolationId > 0 Then
                        DeleteEventFollowup(area.ViolationId, False, True, monitoringVisit.MonitoringVisitId)
                        area.ViolationId = 0
                    End If
                Next

                'Save any abuses
                If monitoringVisit.Abuses.Count > 0 Then
                    Dim monitoringAreas As New MonitorAreas
                    Dim localData As New LocalCache.LocalReferenceData

                    'Loop through the Abuses and save each one as a followup event if checkbox was checked.
                    localData.GetData(LocalReferenceData.TableEnum.MonitorArea, MonitorAreaMapping.GetMappings, monitoringAreas, Nothing, False)
                    For Each notedAbuse As Abuse In monitoringVisit.Abuses
                        ' New abuses are handled as in the insert branch and linked to their area
                        ' by the AbuseId read after the save.
                        If notedAbuse.AbuseId = 0 AndAlso _
                           Not String.IsNullOrEmpty(notedAbuse.MonitorAreaID) Then

                            Dim abuseNoted As FollowupActivity = SaveAbuseNoted(startDate, event_app.EventId, True, notedAbuse)
                            If Not abuseNoted Is Nothing Then
                                newActivities.Add(abuseNoted)
                                monitoringVisit.AreasMonitored.SaveAbuseID(CInt(notedAbuse.MonitorAreaID), notedAbuse.AbuseId)
                            End If
                        End If
                    Next
                End If

                'Remove Abuse links from areas no longer having abuses
                For Each area As MonitoringArea In monitoringVisit.AreasMonitored
                    ' An area no longer flagged for abuse but still holding an AbuseId has that
                    ' follow-up deleted and the id cleared before the areas are saved.
                    If area.IsAbuseNoted = False AndAlso area.AbuseId > 0 Then
                        DeleteEventFollowup(area.AbuseId, False, True, monitoringVisit.MonitoringVisitId)
                        area.AbuseId = 0
                    End If
                Next

                'Save the areas monitored (with violationIDs)
                DBHelper.Save(monitoringVisit.AreasMonitored)

                DBHelper.CommitTrans()

            End If

            ' Both branches return event_app. On update it carries the existing EventId and the
            ' values passed in.
            Return event_app

        Catch ex As Exception
            ' Any failure in either branch rolls back every write made since BeginTrans, and then
            ' the exception is rethrown.
            DBHelper.RollbackTrans()
            Throw ex

        Finally
            If (Not DBHelper.inTransaction) AndAlso (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

#End Region

End Class
