' Records vendor covered activities (complaints, terminations and disqualifications, stamp
' returns, scheduled, special and attended training) and reads them back as part of VendorManager.
' Most write methods open a DBHelper transaction and save a parent VendorEvent or FollowupActivity
' first to obtain its generated id. They reuse that id as the key of the detail record, link the
' detail under a parent event or follow-up when one is given, and commit, rolling back and
' rethrowing on any error. Termination paths also load the vendor, deactivate its stamp when it
' has a stamp number, and save the vendor with a new status. Every method except
' HasScheduledTraining closes the shared connection in Finally only when no transaction is open,
' so a call nested in a caller's transaction leaves that connection open.
Imports WIC.Vendor.Mapping
Imports WIC.LocalCache
Imports WIC.LegacyInterface
Imports WIC.Common
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common.Screens

Partial Public Class VendorManager
    Inherits BusinessManagerBase

#Region "   Vendor Covered Activities - Complaints"

    ''' <summary>
    ''' Saves a type 3 vendor event and the complaint detail in one transaction, and returns the
    ''' saved event. The caller's complaint object is changed in place: it receives the event's id
    ''' as its ComplaintId.
    ''' </summary>
    Public Function SaveComplaint(ByVal startDate As Date, ByVal eventDescription As String, ByVal complaint As Complaint) As VendorEvent
        Dim evnt As New VendorEvent

        Try
            DBHelper.BeginTrans()

            With evnt
                .StartDate = startDate
                .Type = 3
                .VendorId = complaint.VendorId
                .Description = eventDescription
            End With
            ' The event must be saved before the complaint, because the complaint's key is taken
            ' from the EventId this save fills in.
            SaveVendorEventWithUserIDFix(evnt)

            'With the event info, save the event detail
            With complaint
                ' Sharing the key makes complaint and event one-to-one. For example, if the event
                ' is saved with EventId 120, the complaint is stored with ComplaintId 120.
                .ComplaintId = evnt.EventId
                .VendorId = evnt.VendorId
            End With
            DBHelper.Save(complaint)

            ' Commit the transaction
            DBHelper.CommitTrans()

        Catch ex As Exception
            'Oops, rollback all my changes
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            ' The connection is closed only outside a transaction. When this method runs inside a
            ' caller's transaction, closing here would pull the connection out from under that
            ' caller.
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try
        Return evnt
    End Function
#End Region

#Region "    Vendor Covered Activities - Terminations\Disqualifications"

    ''' <summary>
    ''' Takes a comma-separated list of vendor ids and returns every termination/disqualification
    ''' row matching any of them. An empty string splits into one empty id, so it yields a single
    ''' filter on an empty VendorId.
    ''' </summary>
    Public Function GetTermDisqualifications(ByVal selectedVendorIds As String) As TermDisqualifications

        Dim filters As New DRALENIA.BPDS.DataAccess.Filters()
        Dim i As Integer
        Dim ids As String() = selectedVendorIds.Split(","c)
        Dim retval As New TermDisqualifications()
        Try
            ' The first filter carries And and each later one carries Or. For "12,15" this builds
            ' VendorId=12 (And) followed by VendorId=15 (Or), so that either id matches.
            For i = 0 To ids.Length - 1
                If i = 0 Then
                    filters.Add(
                                New Filter("VendorId", OperatorType.Equal, CObj(ids(i))),
                                ComparerType.And)
                Else
                    filters.Add(
                                New Filter("VendorId", OperatorType.Equal, CObj(ids(i))),
                                ComparerType.Or)
                End If
            Next
            ' Search fills retval in place using the term/disqualification column mappings, so the
            ' returned collection is the same object passed here.
            DBHelper.Search(TermDisqualificationMapping.GetMappings(), retval, filters)
        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try
        Return retval
    End Function

#End Region
#Region "    Training"

    ''' <summary>
    ''' Works like GetTermDisqualifications but reads scheduled training rows: the comma-separated
    ''' vendor ids are turned into an And-then-Or chain of VendorId filters.
    ''' </summary>
    Public Function GetTrainingScheduled(ByVal selectedVendorIds As String) As TrainingScheduledItems

        Dim filters As New DRALENIA.BPDS.DataAccess.Filters()
        Dim i As Integer
        Dim ids As String() = selectedVendorIds.Split(","c)
        Dim retval As New TrainingScheduledItems()
        Try
            For i = 0 To ids.Length - 1
                If i = 0 Then
                    filters.Add(
                                New Filter("VendorId", OperatorType.Equal, CObj(ids(i))),
                                ComparerType.And)
                Else
                    filters.Add(
                                New Filter("VendorId", OperatorType.Equal, CObj(ids(i))),
                                ComparerType.Or)
                End If
            Next
            DBHelper.Search(TrainingScheduledItemMapping.GetMappings(), retval, filters)
        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try
        Return retval
    End Function

    ''' <summary>
    ''' Unlike GetTrainingScheduled, selectedVendorIds is not split here. The whole string is
    ''' compared to VendorId, and both filters are joined with And, so a row must match the vendor
    ''' and the TrainingID.
    ''' </summary>
    Public Function GetTrainingScheduledByEventID(ByVal selectedVendorIds As String, ByVal eventID As Integer) As TrainingScheduledItems

        Dim filters As New DRALENIA.BPDS.DataAccess.Filters()
        Dim retval As New TrainingScheduledItems()

        Try
            filters.Add(
                        New Filter("VendorId", OperatorType.Equal, CObj(selectedVendorIds)),
                        ComparerType.And)

            filters.Add(
                            New Filter("TrainingID", OperatorType.Equal, CObj(eventID)),
                            ComparerType.And)

            DBHelper.Search(TrainingScheduledItemMapping.GetMappings(), retval, filters)
        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try
        Return retval
    End Function

#End Region

#Region "    Vendor Covered Activities - Terminations\Disqualifications"
    'Save a Termination/Disqualification Event and terminate the vendor's stamp if there is one
    Public Function SaveTermDisqualificationEvent(ByVal startDate As Date, _
                                                     ByVal eventDescription As String, _
                                                     ByVal termDisqualification As TermDisqualification) As VendorEvents
        ' Returns a collection holding the new termination event and, when the vendor has a stamp,
        ' the event produced by terminating that stamp. It therefore has one or two entries.
        Dim vendApp As New Vendor_App
        Dim vEvent As New VendorEvent
        Dim vStamp As New VendorStamp
        Dim stmnti As New TerminateStampItem
        Dim termDis As New TermDisqualification
        Dim followup As New EventFollowupObj
        Dim touts As New VendorEvents

        Try
            DBHelper.BeginTrans()

            ' *** Save a Vendor Event ***'
            With vEvent
                .StartDate = startDate      'Date of the Termination Event
                .Description = eventDescription
                .Type = 8
                .VendorId = termDisqualification.VendorId
            End With

            ' The type 8 event is saved first, because its EventId becomes the key of the detail
            ' record and of the stamp termination below.
            SaveVendorEventWithUserIDFix(vEvent)
            touts.Add(vEvent)

            'Now save the TermDisqualification Detail
            With termDis
                ' termDis is a fresh copy, so the caller's termDisqualification object is not
                ' modified. Only the listed fields are carried over to the saved detail.
                .TermDisqualificationId = vEvent.EventId
                .VendorId = vEvent.VendorId
                .BankTermDate = termDisqualification.BankTermDate
                .Reason = termDisqualification.Reason
                .TerminationDate = termDisqualification.TerminationDate
            End With
            DBHelper.Save(termDis)

            ' The vendor is loaded after the detail is saved. Its StampNumber decides whether
            ' there is a stamp to deactivate.
            vendApp = GetVendor(termDis.VendorId)

            If vendApp.StampNumber <> String.Empty Then
                'Get the VendorStamp if the Vendor is stamped
                vStamp.VendorId = termDis.VendorId
                vStamp.StampNumber = vendApp.StampNumber
                ' Load uses the VendorId and StampNumber set just above to locate the existing
                ' stamp record. Its reason and bank date are then overwritten with the termination
                ' values.
                DBHelper.Load(vStamp)

                With vStamp
                    .ReasonDeActivated = termDisqualification.Reason
                    .DeActBankEffectiveDate = termDis.BankTermDate
                End With

                DBHelper.Save(vStamp)

                'Save the Stamp terminations
                With stmnti  'Terminate Stamp Item
                    ' TerminateStampId and EventId both end up equal to vEvent.EventId, because
                    ' termDis.TermDisqualificationId was set from that same id above.
                    .TerminateStampId = vEvent.EventId
                    .EventId = termDis.TermDisqualificationId          'This is the EventId of Terminate/Disqualification
                    .VendorId = termDisqualification.VendorId
                    .StampNumber = vendApp.StampNumber
                    .TerminationDate = termDisqualification.TerminationDate
                    .BankEffectiveDate = termDisqualification.BankTermDate
                End With

                ' TerminateVendorStamp runs inside this method's open transaction, so a failure
                ' there rolls back the event, the detail and the stamp change together.
                touts.Add(TerminateVendorStamp(startDate, "Terminate Stamp", stmnti, True))

            End If

            ' The vendor is marked Terminated and no longer enrolled whether or not it had a
            ' stamp. The change date is set to today.
            vendApp.CurrentStatus = VendorStatusEnum.Terminated
            vendApp.LastStatusChangeDate = Today
            vendApp.IsCurrentlyEnrolled = False

            SaveVendor_App(vendApp)

            DBHelper.CommitTrans()

            ' Returning from inside Try still runs Finally. After a successful commit no
            ' transaction is open, so the connection gets closed there.
            Return touts

        Catch ex As Exception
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
    ''' Records a termination as a type 8 follow-up activity under an existing event (isEvent True)
    ''' or under a parent follow-up (isEvent False), then terminates the stamp and the vendor. The
    ''' caller's termDisqualification is changed in place to carry the new follow-up id and vendor
    ''' id.
    ''' </summary>
    Public Function SaveVendorTerminationFollowupActivity _
        (ByVal startDate As Date, ByVal parentId As Integer,
         ByVal isEvent As Boolean, ByVal termDisqualification As TermDisqualification) As EventFollowupObj
        Dim vStamp As New VendorStamp
        Dim followupActivity As New FollowupActivity
        Dim eventReflink As New EventRelationship
        Dim followupRelationship As New FollowupRelationship
        Dim dictionaryListItems As New DictionaryListItems
        Dim dictionaryListItem As New DictionaryListItem
        Dim vendApp As New Vendor_App
        Dim stmnti As New TerminateStampItem
        Dim vEvent As New VendorEvent
        Dim followup As New EventFollowupObj

        dictionaryListItems = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.dcVendorTermReason, False, False)

        Try
            DBHelper.BeginTrans()

            With followupActivity
                .Type = 8
                .VendorId = termDisqualification.VendorId
                .StartDate = startDate
            End With

            ' The follow-up must be saved first, because its generated FollowUpActivityId becomes
            ' the term/disqualification key and the child id in the relationship row.
            SaveFollowupActivityWithUserIDFix(followupActivity)

            With termDisqualification
                .TermDisqualificationId = followupActivity.FollowUpActivityId
                .VendorId = followupActivity.VendorId

            End With

            DBHelper.Save(termDisqualification)

            ' parentId is read as an event id or as a follow-up id depending on isEvent. Passing
            ' the wrong flag links the record to an unrelated row with that number.
            If isEvent Then
                eventReflink.EventId = parentId
                eventReflink.FollowupActivityId = followupActivity.FollowUpActivityId
                DBHelper.Save(eventReflink)
            Else
                'Add the Termination just below the Parent in the relationship collection 
                followupRelationship.ParentFollowupActivityId = parentId
                followupRelationship.ChildFollowupActivityId = followupActivity.FollowUpActivityId
                DBHelper.Save(followupRelationship)
            End If

            vendApp = GetVendor(termDisqualification.VendorId)
            If vendApp.StampNumber <> String.Empty Then
                'Get the VendorStamp from information carried in the termDisqualification properties
                vStamp.VendorId = termDisqualification.VendorId
                vStamp.StampNumber = vendApp.StampNumber
                ' Here the stamp is looked up by vendor id and the stamp number from the vendor
                ' record, not from fields of termDisqualification.
                DBHelper.Load(vStamp)

                vStamp.DeActBankEffectiveDate = termDisqualification.BankTermDate
                vStamp.ReasonDeActivated = termDisqualification.Reason

                'deactivate the Stamp

                DBHelper.Save(vStamp)

                With stmnti  'Terminate Stamp Item
                    .TerminateStampId = followupActivity.FollowUpActivityId
                    .EventId = termDisqualification.TermDisqualificationId          'This is the EventId of Terminate/Disqualification
                    .VendorId = termDisqualification.VendorId
                    .StampNumber = vendApp.StampNumber
                    .TerminationDate = termDisqualification.TerminationDate
                    .BankEffectiveDate = termDisqualification.BankTermDate
                End With
                ' The description passed on is the text of item 46 in the event-type dictionary
                ' list. TerminateVendorStamp's returned event replaces the placeholder created on
                ' this line.
                vEvent = New VendorEvent
                vEvent = TerminateVendorStamp(startDate, Dictionary.GetListItemDescription _
                                              (Dictionary.DictionaryCategoryEnum.dcEventType, 46, False), stmnti, True)
            End If


            ' The status is set to Terminated unconditionally in this path, with no check of the
            ' termination date. SaveTermDisqualificationFollowup does apply such a check.
            vendApp.CurrentStatus = VendorStatusEnum.Terminated
            vendApp.LastStatusChangeDate = Today
            vendApp.IsCurrentlyEnrolled = False

            SaveVendor_App(vendApp)


            DBHelper.CommitTrans()

            ' When the vendor has no stamp, vEvent is still the empty VendorEvent created at
            ' declaration and not Nothing. In that case the result carries that blank event.
            If vEvent IsNot Nothing Then
                followup.VendorEvent = vEvent
            Else
                followup.VendorEvent = Nothing
            End If
            followup.FollowupActivity = followupActivity
            Return followup

        Catch ex As Exception
            'Oops, rollback all my changes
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
    ''' Handles both termination (isDisqualified False, follow-up type 8) and disqualification
    ''' (isDisqualified True, type 25). The return value is an EventFollowupObj for a
    ''' disqualification and a bare FollowupActivity otherwise, so callers must check which one they
    ''' received.
    ''' </summary>
    Public Function SaveTermDisqualificationFollowup(ByVal startDate As Date, ByVal parentId As Integer,
                                                    ByVal isEvent As Boolean, ByVal termDisqualification As TermDisqualification, ByVal isDisqualified As Boolean) As Object
        'isDisqualified refers to Enrollment Denial as disqualification

        Dim vStamp As New VendorStamp
        Dim fua As New FollowupActivity
        Dim er As New EventRelationship
        Dim fr As New FollowupRelationship
        Dim det As New DictionaryListItems
        Dim det1 As New DictionaryListItem
        Dim vndr As New Vendor_App
        Dim tspi1 As New TerminateStampItem
        Dim vevnt As New VendorEvent
        Dim evtfollow As New EventFollowupObj

        det = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.dcVendorTermReason, False, False)

        Try
            DBHelper.BeginTrans()

            With fua
                If isDisqualified = True Then
                    .Type = 25
                Else
                    .Type = 8
                End If

                .VendorId = termDisqualification.VendorId
                .StartDate = startDate
            End With

            ' As in the other follow-up saves, the follow-up is saved first so that its id can key
            ' the detail and the relationship row.
            SaveFollowupActivityWithUserIDFix(fua)

            With termDisqualification
                .TermDisqualificationId = fua.FollowUpActivityId
                .VendorId = fua.VendorId
            End With
            DBHelper.Save(termDisqualification)

            ' isEvent chooses whether parentId names a vendor event, which gets an
            ' EventRelationship, or a parent follow-up, which gets a FollowupRelationship.
            If isEvent Then
                er.EventId = parentId
                er.FollowupActivityId = fua.FollowUpActivityId
                DBHelper.Save(er)
            Else
                'Add the Termination just below the Parent in the relationship collection 
                fr.ParentFollowupActivityId = parentId
                fr.ChildFollowupActivityId = fua.FollowUpActivityId
                DBHelper.Save(fr)
            End If

            vndr = GetVendor(termDisqualification.VendorId)
            If vndr.StampNumber <> String.Empty Then
                'Get the VendorStamp from information carried in the termDisqualification properties
                vStamp.VendorId = termDisqualification.VendorId
                vStamp.StampNumber = vndr.StampNumber
                DBHelper.Load(vStamp)

                vStamp.DeActBankEffectiveDate = termDisqualification.BankTermDate
                vStamp.ReasonDeActivated = termDisqualification.Reason

                'deactivate the Stamp

                DBHelper.Save(vStamp)


                With tspi1  'Terminate Stamp Item
                    .TerminateStampId = fua.FollowUpActivityId
                    .EventId = termDisqualification.TermDisqualificationId          'This is the EventId of Terminate/Disqualification
                    .VendorId = termDisqualification.VendorId
                    .StampNumber = vndr.StampNumber
                    .TerminationDate = termDisqualification.TerminationDate
                    .BankEffectiveDate = termDisqualification.BankTermDate
                End With
                ' Only a disqualification goes through TerminateVendorStamp and produces an event.
                ' A termination just saves the stamp item directly, so no vendor event is created
                ' for it.
                If isDisqualified = True Then   'create a vEvent 

                    vevnt = New VendorEvent
                    vevnt = TerminateVendorStamp(startDate, Dictionary.GetListItemDescription _
                                  (Dictionary.DictionaryCategoryEnum.dcEventType, 46, False), tspi1, isDisqualified)
                Else
                    DBHelper.Save(tspi1)
                End If
                ' The vendor is saved here with its loaded values and saved again below after the
                ' status and pending date are set. Both saves sit in the same transaction.
                SaveVendor_App(vndr)
            End If

            'If Termination Pending Date is less than or equal to the current date the set status to either Terminated or Disqualified
            If termDisqualification.TerminationDate <= Today Then
                ' The status changes only once the termination date has arrived. For example, with
                ' today as the 10th, a TerminationDate of the 10th or earlier applies
                ' Terminated/Disqualified now, while the 11th leaves the current status unchanged.
                If isDisqualified Then
                    vndr.CurrentStatus = VendorStatusEnum.Disqualified
                Else
                    vndr.CurrentStatus = VendorStatusEnum.Terminated
                End If
            End If

            'Set the DisqualificationPendingDate, which would determine 
            'the future allowed completion date of Status = Disqualified
            vndr.DisqualificationPendingDate = termDisqualification.BankTermDate
            ' The bank termination date is copied into DisqualificationPendingDate on every call,
            ' including terminations and future-dated ones.
            SaveVendor_App(vndr)

            DBHelper.CommitTrans()

            If isDisqualified Then
                ' If the vendor had no stamp, vevnt is still the blank VendorEvent from its
                ' declaration, and that is what the returned object carries.
                If vevnt IsNot Nothing Then
                    evtfollow.VendorEvent = vevnt
                Else
                    evtfollow.VendorEvent = Nothing
                End If
                evtfollow.FollowupActivity = fua
                Return evtfollow
            Else
                Return fua
            End If

        Catch ex As Exception
            'Oops, rollback all my changes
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
    ''' Loads one term/disqualification record by its key, which is the id of the event or follow-up
    ''' activity it was saved under.
    ''' </summary>
    Public Function GetTermDisqualification(ByVal termDisqualificationId As Integer) As TermDisqualification
        Dim termDisqualification As New TermDisqualification

        Try
            termDisqualification.TermDisqualificationId = termDisqualificationId
            DBHelper.Load(termDisqualification)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

        Return termDisqualification
    End Function


#End Region

#Region " StampReturned"
    ''' <summary>
    ''' Loads one stamp-returned record by key. That key is the id of the type 37 follow-up activity
    ''' it was saved with.
    ''' </summary>
    Public Function GetStampReturned(ByVal stampReturnedId As Integer) As StampReturned
        Dim stampReturned As New StampReturned

        Try
            stampReturned.StampReturnedId = stampReturnedId
            DBHelper.Load(stampReturned)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

        Return stampReturned
    End Function

    ''' <summary>
    ''' Records a stamp return as a type 37 follow-up activity, keys the return detail by that
    ''' activity's id, and links it under the parent event or follow-up chosen by isEvent. It
    ''' returns the saved follow-up activity.
    ''' </summary>
    Public Function SaveStampReturned(ByVal startDate As Date, ByVal parentId As Integer, _
         ByVal isEvent As Boolean, ByVal stampReturned As StampReturned) As FollowupActivity
        Dim followupActivity As New FollowupActivity
        Dim eventReflink As New EventRelationship
        Dim followupRelationship As New FollowupRelationship

        Try
            DBHelper.BeginTrans()

            With followupActivity
                .VendorId = stampReturned.VendorId
                .Type = 37
                .StartDate = startDate
            End With

            SaveFollowupActivityWithUserIDFix(followupActivity)

            With stampReturned
                ' The caller's stampReturned object is updated in place with the new key and the
                ' vendor id before it is saved.
                .StampReturnedId = followupActivity.FollowUpActivityId
                .VendorId = followupActivity.VendorId
                .StampReturnedDate = stampReturned.StampReturnedDate
            End With

            DBHelper.Save(stampReturned)

            ' parentId is an event id when isEvent is True and a parent follow-up activity id
            ' otherwise.
            If isEvent Then
                eventReflink.EventId = parentId
                eventReflink.FollowupActivityId = followupActivity.FollowUpActivityId
                DBHelper.Save(eventReflink)
            Else
                followupRelationship.ParentFollowupActivityId = parentId
                followupRelationship.ChildFollowupActivityId = followupActivity.FollowUpActivityId
                DBHelper.Save(followupRelationship)
            End If

            DBHelper.CommitTrans()


        Catch ex As Exception
            'Oops, rollback all our changes
            DBHelper.RollbackTrans()
            Throw ex

        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

        Return followupActivity

    End Function
#End Region

#Region " Scheduled Training "
    ''' <summary>
    ''' Saves a vendor event built from the training item, then saves the item keyed by that event's
    ''' id, and returns the event. This method opens no transaction of its own.
    ''' </summary>
    Public Function SaveScheduledTraining(ByVal trainingScheduledItem As TrainingScheduledItem) As VendorEvent
        Dim vendorEvent As New VendorEvent

        Try
            With vendorEvent
                .Type = trainingScheduledItem.EventType
                .Description = trainingScheduledItem.Description
                .SanctionPoints = 0
                .StartDate = trainingScheduledItem.EventDate
                .VendorId = trainingScheduledItem.VendorId
            End With
            ' SaveEvent fills vendorEvent.EventId, which the next line copies into TrainingId. The
            ' item therefore cannot be saved before the event.
            SaveEvent(vendorEvent)
            trainingScheduledItem.TrainingId = vendorEvent.EventId
            ' The fiscal year is derived from ScheduledDate, while the event's StartDate comes
            ' from EventDate. The two dates can differ.
            trainingScheduledItem.FiscalYear = WIC.Common.Utilities.GetFiscalYearForDate(trainingScheduledItem.ScheduledDate)
            DBHelper.Save(trainingScheduledItem)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

        Return vendorEvent
    End Function

#End Region

#Region "Special Training"
    ''' <summary>
    ''' In one transaction, creates a type 19 vendor event and then saves two rows keyed by its
    ''' EventId: the special training item and a training-scheduled entry with TrainingType 4.
    ''' </summary>
    Public Function SaveSpecialTraining(ByVal SpecialTrainingItem As SpecialTrainingItem, ByVal eventDate As Date, ByVal eventDescription As String) As VendorEvent
        Dim retval As VendorEvent

        Try
            DBHelper.BeginTrans()
            retval = New VendorEvent

            'first create a vendor event for the special training 
            With retval
                .Type = 19
                .Description = eventDescription
                .SanctionPoints = 0
                .VendorId = SpecialTrainingItem.VendorId
                .StartDate = eventDate
            End With

            SaveVendorEventWithUserIDFix(retval)

            Dim tsi As New TrainingScheduledItem
            tsi.TrainingType = 4
            tsi.TrainingId = retval.EventId
            tsi.ScheduledDate = SpecialTrainingItem.ScheduleDate
            tsi.VendorId = SpecialTrainingItem.VendorId
            ' The caller's SpecialTrainingItem gets the event id as its key. The scheduled entry
            ' uses that same id as its TrainingId, which ties all three rows together.
            SpecialTrainingItem.SpecialTrainingId = retval.EventId
            DBHelper.Save(SpecialTrainingItem)
            DBHelper.Save(tsi)
            DBHelper.CommitTrans()
        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try
        Return retval
    End Function
    ''' <summary>
    ''' Searches special training by id and returns the first match. It returns Nothing when no row
    ''' matches.
    ''' </summary>
    Public Function GetSpecialTraining(ByVal specialTrainingId As Integer) As SpecialTrainingItem
        Dim filters As Filters
        Dim retval As SpecialTrainingItem
        Dim sti As New SpecialTrainingItems

        filters = New Filters
        Try
            filters.Add(New Filter("SpecialTrainingId", OperatorType.Equal, specialTrainingId), ComparerType.And)
            DBHelper.Search(SpecialTrainingItemMapping.GetMappings, sti, filters)
            If sti.Count > 0 Then
                retval = sti.Item(0)
            Else
                retval = Nothing
            End If

        Catch ex As Exception
            Throw ex
        Finally
            sti = Nothing
            filters = Nothing
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try
        Return retval

    End Function

    ''' <summary>
    ''' Returns True when at least one TrainingScheduled row matches both the vendor and the
    ''' training type. Both values are trimmed and have single quotes doubled before they are
    ''' embedded in the SQL literal.
    ''' </summary>
    Public Function HasScheduledTraining(ByVal trainingType As String, ByVal vendorId As String) As Boolean
        Try
            ' This method has no Finally block, so it does not close the shared connection
            ' afterwards.
            Dim ct As Integer = CType(DBHelper.ExecuteScalar("SELECT Count(*) FROM TrainingScheduled WHERE VendorId='" + vendorId.Trim.Replace("'", "''") + "' AND TrainingType='" + trainingType.Trim.Replace("'", "''") + "'"), Integer)
            If ct = 0 Then
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Records attended training as a follow-up activity under the parent named by TrainingId. It
    ''' then saves the attended item keyed by the new activity, with its training type remapped to a
    ''' smaller code.
    ''' </summary>
    Public Function SaveTrainingAttended(ByVal trainingAttendedItem As TrainingAttendedItem) As FollowupActivity
        Dim followupActivity As FollowupActivity
        Dim activityType As Integer

        Try
            DBHelper.BeginTrans()
            followupActivity = New FollowupActivity
            With followupActivity
                .VendorId = trainingAttendedItem.VendorId
                .StartDate = trainingAttendedItem.AttendedDate
                .Type = trainingAttendedItem.TrainingType
                .SanctionPoints = 0

                'save audit type
                Select Case CInt(trainingAttendedItem.TrainingType)
                    Case 43
                        activityType = 2
                    Case 39
                        activityType = 4
                    Case 41
                        activityType = 1
                    Case 45
                        activityType = 3
                End Select

                .Type = trainingAttendedItem.TrainingType
                trainingAttendedItem.TrainingType = activityType
            End With
            SaveFollowupActivity(followupActivity)
            ' TrainingId still holds the parent id at this point. It must be used for the
            ' relationship before it is overwritten with the new activity id below.
            If (trainingAttendedItem.IsEvent = True) Then
                Dim er As New EventRelationship
                er.EventId = trainingAttendedItem.TrainingId
                er.FollowupActivityId = followupActivity.FollowUpActivityId
                DBHelper.Save(er)
            Else
                Dim fr As New FollowupRelationship
                fr.ParentFollowupActivityId = trainingAttendedItem.TrainingId
                fr.ChildFollowupActivityId = followupActivity.FollowUpActivityId
                ' Only the follow-up relationship records the child's type. That type is the
                ' original training code, not the remapped one.
                fr.ChildFollowupActivityTypeCode = followupActivity.Type
                DBHelper.Save(fr)
            End If

            trainingAttendedItem.TrainingId = followupActivity.FollowUpActivityId
            ' The fiscal year comes from the current date, not from AttendedDate.
            trainingAttendedItem.FiscalYear = WIC.Common.Utilities.GetCurrentFiscalYear()

            DBHelper.Save(trainingAttendedItem)
            DBHelper.CommitTrans()
        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
        Return followupActivity
    End Function

#End Region

#Region " Other Ownership Structures "

    ''' <summary>
    ''' Saves the ownership structure outside any transaction of its own and returns the same object
    ''' that was passed in.
    ''' </summary>
    Public Function SaveOtherOwnershipStructure(ByVal otherOwnershipStructure As Wic.Vendor.OtherOwnershipStructure) As Wic.Vendor.OtherOwnershipStructure

        Try
            DBHelper.Save(otherOwnershipStructure)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

        Return otherOwnershipStructure
    End Function

#End Region

#Region " Letter "

    Public Function GetLetter(ByVal letterId As String) As Letter

        Dim letter As New Letter

        Try
            ' letterId arrives as text and is converted to Integer. A non-numeric value throws a
            ' conversion error, which is rethrown to the caller.
            letter.LetterId = CType(letterId, Integer)
            DBHelper.Load(letter)
            Return letter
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

#End Region

#Region " Denial "
    ''' <summary>
    ''' Loads the denial by key and then attaches its reasons. Both reads happen before Finally can
    ''' close the connection.
    ''' </summary>
    Public Function GetDenial(ByVal denialId As Integer) As Denial

        Dim denial As New Denial

        Try
            denial.DenialId = denialId
            DBHelper.Load(denial)
            ' Reasons are fetched by the same id used for the denial, so the reason rows share the
            ' denial's key.
            denial.Reasons = GetDenialReasons(denialId)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

        Return denial

    End Function

#End Region

End Class
