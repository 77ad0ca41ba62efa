' Records vendor applicants, logged applications, letters sent, scheduled training and notes, and
' reads lookup data such as letter types, agencies, question responses and compliance buys, all
' through the shared DBHelper data layer. Multi-step writes open a DBHelper transaction and save a
' parent event or follow-up activity first. They then reuse that record's generated id as the key
' of dependent rows such as applicants, received applications, letters and scheduled training, and
' commit only after every row is saved. Any exception rolls the transaction back and is rethrown.
' Each method ends by closing the shared connection only when DBHelper reports no open
' transaction, so a call made inside a caller's transaction keeps the connection open.
Imports System
Imports System.Data
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.Common.Utilities
Imports WIC.LocalCache
Imports WIC.Vendor.Mapping

Partial Public Class VendorManager

    Inherits BusinessManagerBase

#Region "Event related functions"

    ''' <summary>
    ''' Creates an applicant in one transaction. It saves the vendor (with default store hours when
    ''' the vendor is new), an optional note, an event, and then an Applicant row keyed by that
    ''' event's id. Returns the saved event, or Nothing when a new vendor's id is already taken.
    ''' </summary>
    Public Function CreateApplicant(ByVal mode As String, ByVal notes As String, _
                                ByVal vendor As Vendor_App, ByVal eventDate As Date, _
                                ByVal eventDescription As String, ByVal isVendorStateAssigned As Boolean, ByVal isVendorNumeric As Boolean) As VendorEvent

        Dim vendorEvent As New VendorEvent
        Dim newApplicant As New Applicant
        Dim noteRecord As VendorNote
        Dim storeHoursItem As StoreHoursItem
        Dim rules As New DRALENIA.BPDS.Rules
        Dim resourceManager As New ResourceManager

        Try
            ' The transaction starts before the business-rule check, so the exception thrown below
            ' is caught by the handler, rolled back and rethrown to the caller.
            DBHelper.BeginTrans()

            ' Checks to see if both Vendor assigned state and the Numeric assigned state are not set
            If (Not isVendorStateAssigned And Not isVendorNumeric) Then
                Throw New ApplicationException("Vendor ID cannot be auto generated when Vendor ID numeric business rule is set to 'N'.  Please update the state business rules.")
            End If

            ' Since VendorId is numeric, we re-set it. We need to do this since SaveVendor_App always tries to get a new id from SeqNumbers
            ' If the state used Vendor.Fns this is the code that re-sets the sequence number and allows it to be used in SaveVendor_App
            ' This code will do nothing if the state uses Stars because VendorId would not be numeric
            If (Not isVendorStateAssigned) Then
                DBHelper.ExecuteNonQuery("UPDATE SeqNumbers SET LastNumberUsed=IsNull((SELECT Max(VendorId) FROM V_NUMERIC_VENDOR_IDS),0) WHERE KeyCode='VendorId'")
            End If

            If vendor.IsNew Then

                ' A new vendor must have an unused id. A duplicate rolls back and returns Nothing
                ' instead of throwing, so callers must check for Nothing.
                If IsVendorIdUnique(vendor.VendorId) Then
                    ' SaveVendor_App returns the saved vendor, and the reassignment keeps the
                    ' VendorId it carries, which every later row in this method uses.
                    vendor = SaveVendor_App(vendor)

                    'set the vendor store hours
                    storeHoursItem = New StoreHoursItem
                    ' Each newly created vendor gets a StoreHoursItem carrying only its VendorId,
                    ' saved inside the same transaction.
                    storeHoursItem.VendorId = vendor.VendorId
                    SaveStoreHours(storeHoursItem)
                Else
                    DBHelper.RollbackTrans()
                    Return Nothing
                End If
            Else

                ' Now save vendor to match in vendor table to pass FK constraint on applicant table
                vendor = SaveVendor_App(vendor)
            End If

            'Handle storing of notes
            If notes.Trim.Length > 0 Then
                ' Only non-blank notes are stored, trimmed, as a new note ('N') with an empty
                ' description. The test above calls Trim, so notes must not be Nothing.
                noteRecord = New VendorNote
                With noteRecord
                    .VendorId = vendor.VendorId
                    .Description = String.Empty
                    .Text = notes.Trim
                    .UpdateRecordCode = "N"
                End With

                SaveVendorNote(noteRecord)

            End If

            With vendorEvent
                .VendorId = vendor.VendorId
                ' A caller-supplied event is used only when both a date and a description are
                ' given. An unset Date equals Nothing (its minimum value), and a Nothing string
                ' compares equal to String.Empty in VB, so either missing value selects the
                ' default.
                If eventDate <> Nothing And eventDescription <> String.Empty Then
                    .StartDate = eventDate
                    .Description = eventDescription
                Else
                    ' Applicant = default event of 1 - Moved to become a vendor 
                    .StartDate = Now
                    ' The default description is read from the event-type dictionary for type 1,
                    ' the same value assigned to Type below.
                    .Description = Dictionary.GetListItemDescription(Dictionary.DictionaryCategoryEnum.dcEventType, 1, False)
                End If
                .ActionDate = Now()
                .Type = 1
                .SanctionPoints = 0
                .UpdateRecordCode = "N"
            End With

            ' SaveEvent's returned event supplies the EventId that becomes the applicant's id, so
            ' the event must be saved before the applicant.
            vendorEvent = SaveEvent(vendorEvent)

            'Handle storage of applicant information
            With newApplicant
                .ApplicantId = vendorEvent.EventId
                .VendorId = vendor.VendorId
                .UpdateRecord = "N"

                ' The mode test is case-insensitive, e.g. "w" behaves like "W". 'W' stamps a
                ' waiting-list date including time, 'S' or 'D' stamp the application-sent date
                ' without time, and any other mode leaves both dates unset.
                If mode.ToUpper = "W" Then
                    .WaitingListDate = Now()
                ElseIf mode.ToUpper = "S" Or mode.ToUpper = "D" Then
                    .ApplicationSentDate = Now.Date()
                End If
            End With

            SaveApplicant(newApplicant)

            ' The commit comes only after the vendor, store hours, note, event and applicant are
            ' all saved, so a failure in any of them rolls back the rest.
            DBHelper.CommitTrans()

            Return vendorEvent

        Catch ex As Exception
            ' This rollback covers the business-rule exception and any save failure. The
            ' duplicate-id path above rolls back itself and returns before reaching here.
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            resourceManager = Nothing
            ' Closing is skipped while DBHelper still reports an open transaction, so a connection
            ' used by an enclosing transaction stays open.
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

    End Function
    ''' <summary>
    ''' Logs a received application. It saves the vendor, creates a type-2 follow-up activity dated
    ''' followupActivityDate, links it to the parent identified by eventId and isEvent, and stores
    ''' the ReceivedApplication under the activity's id. Returns the saved activity.
    ''' </summary>
    Public Function LogApplicant(ByVal vendor As Vendor_App, ByVal receivedApplication As ReceivedApplication, ByVal eventId As Integer, ByVal isEvent As Boolean, ByVal followupActivityDate As Date) As FollowupActivity
        Dim f As New FollowupActivity
        Dim er As New EventRelationship
        ' BeginTrans runs outside the Try, so an exception it raises propagates without a
        ' RollbackTrans call.
        DBHelper.BeginTrans()

        Try
            vendor = SaveVendor_App(vendor)
            With f
                .VendorId = vendor.VendorId
                .UserId = vendor.UserId
                .Type = 2
                .SanctionPoints = 0
                ' Overide the default start date with the date of the talk to the vendor that the new Vendor manager entered in the Log Applicant screen.
                .StartDate = followupActivityDate
                ' The activity takes its record code from the vendor rather than the fixed 'N'
                ' used for new rows elsewhere in this file.
                .UpdateRecordCode = vendor.UpdateRecordCode
            End With
            ' The returned activity carries the FollowUpActivityId that both the relationship and
            ' the received application depend on, so these saves must come after this one.
            f = SaveFollowupActivity(f)
            SaveRelationship(eventId, f.FollowUpActivityId, isEvent)
            With receivedApplication
                ' The received application is keyed by the follow-up activity's id, tying the two
                ' rows together one-to-one.
                .ApplicationReceivedId = f.FollowUpActivityId
                .VendorId = vendor.VendorId
                .UpdateRecord = "U"
            End With
            DBHelper.Save(receivedApplication)
            ' The commit happens only after the vendor, activity, relationship and received
            ' application are all saved.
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

        ' The return follows the Try block, so an activity is returned only when no exception was
        ' raised.
        Return f

    End Function

    ''' <summary>
    ''' Records a manually generated letter for one vendor. It first creates the occurrence the
    ''' letter belongs to, then a Letter row keyed by that occurrence's id, all in one transaction.
    ''' Group letters and letters with parentId 0 create a LetterSent event. Otherwise a follow-up
    ''' activity is created and linked under the parent event or parent activity. Returns the event
    ''' or activity created.
    ''' </summary>
    Public Overloads Function SaveLettersSent(ByVal vendorId As String, ByVal parentId As Integer, ByVal IsParentEvent As Boolean, _
                                              ByVal followupActivityTypeId As FollowupActivitiesTypeEnum, _
                                              ByVal documentFileName As String, ByVal isGroupLetter As Boolean, ByVal vendorLetterType As VendorLetterTypeEnum, _
                                              ByVal eventDate As Date, ByVal eventDescription As String, _
                                              ByVal eventSubType As EventSubTypeEnum, ByVal letterDescription As String) As Occurence

        Dim VendorEvent As New VendorEvent
        Dim VendorFollowupActivity As FollowupActivity
        Dim VendorLetter As Letter
        Dim eventRelationship As EventRelationship
        Dim followupRelationship As FollowupRelationship

        Dim newRecordId As Integer
        Dim retVal As Occurence

        Try

            DBHelper.BeginTrans()

            'Default Event
            eventDescription = String.Empty + eventDescription
            ' Concatenating with String.Empty above turns a Nothing description into an empty
            ' string, so Trim cannot fail. A blank or all-space description falls back to the
            ' dictionary text for the LetterSent event type.
            eventDescription = eventDescription.Trim()
            If String.IsNullOrEmpty(eventDescription) Then
                eventDescription = Dictionary.GetListItemDescription(Dictionary.DictionaryCategoryEnum.dcEventType, EventsTypeEnum.LetterSent, True)
            End If

            letterDescription = String.Empty + letterDescription
            ' The letter description gets the same normalisation and falls back to
            ' GetLetterTypeDescription for the given vendorLetterType when it ends up empty.
            letterDescription = letterDescription.Trim()
            If String.IsNullOrEmpty(letterDescription) Then
                letterDescription = GetLetterTypeDescription(vendorLetterType)
            End If

            ' A group letter always creates an event started today with no subtype, ignoring
            ' eventDate, eventSubType, parentId, IsParentEvent and followupActivityTypeId.
            If isGroupLetter Then
                VendorEvent = New VendorEvent

                With VendorEvent
                    .Type = EventsTypeEnum.LetterSent
                    .UserId = DBHelper.User
                    .StartDate = Today ' effective date
                    .VendorId = vendorId
                    .SanctionPoints = 0
                    .ActionDate = Now().Date 'truncate the time from database
                    .Description = eventDescription
                End With

                SaveVendorEventWithUserIDFix(VendorEvent)

                ' EventId is read from the same object passed to SaveVendorEventWithUserIDFix, so
                ' the letter id comes from that object after the save.
                newRecordId = VendorEvent.EventId
                retVal = VendorEvent
            Else

                ' With no parent, a standalone LetterSent event is created with the given subtype,
                ' starting on eventDate when it is set and today otherwise.
                If parentId = 0 Then
                    'when review occurs from a list of review activity group instead of an activity
                    VendorEvent = New VendorEvent

                    With VendorEvent
                        .Type = EventsTypeEnum.LetterSent
                        .SubType = eventSubType
                        .UserId = DBHelper.User
                        If eventDate <> Nothing Then
                            .StartDate = eventDate
                        Else
                            .StartDate = Today
                        End If
                        .VendorId = vendorId
                        .SanctionPoints = 0
                        .ActionDate = Now().Date 'truncate the time from database
                        .Description = eventDescription
                    End With

                    SaveVendorEventWithUserIDFix(VendorEvent)

                    newRecordId = VendorEvent.EventId
                    retVal = VendorEvent
                Else
                    'activity
                    VendorFollowupActivity = New FollowupActivity

                    With VendorFollowupActivity
                        .VendorId = vendorId
                        If eventDate <> Nothing Then
                            .StartDate = eventDate
                        Else
                            .StartDate = Today
                        End If
                        .Type = followupActivityTypeId
                        .SubType = eventSubType
                        .SanctionPoints = 0
                        .Description = eventDescription
                    End With

                    ' Unlike the event branches, the activity's type comes from
                    ' followupActivityTypeId and no user id or action date is set here. The
                    ' returned activity supplies the new id.
                    VendorFollowupActivity = SaveFollowupActivity(VendorFollowupActivity)
                    newRecordId = VendorFollowupActivity.FollowUpActivityId

                    ' IsParentEvent chooses the link table. It writes an EventRelationship when
                    ' parentId is an event, otherwise a FollowupRelationship that makes the new
                    ' activity a child of the parent activity. Both record followupActivityTypeId
                    ' as the child's type.
                    If IsParentEvent Then
                        eventRelationship = New EventRelationship

                        With eventRelationship
                            .EventId = parentId
                            .FollowupActivityId = VendorFollowupActivity.FollowUpActivityId
                            .EventTypeCode = followupActivityTypeId
                            .UpdateRecordCode = "N"
                        End With

                        SaveEventRelationship(eventRelationship)
                    Else

                        followupRelationship = New FollowupRelationship

                        With followupRelationship
                            .ParentFollowupActivityId = parentId
                            .ChildFollowupActivityId = VendorFollowupActivity.FollowUpActivityId
                            .ChildFollowupActivityTypeCode = followupActivityTypeId
                            .UpdateRecordCode = "N"
                        End With

                        DBHelper.Save(followupRelationship)
                    End If

                    retVal = VendorFollowupActivity

                End If 'If ParentId = 0 Then

            End If 'GroupLetter

            ' Every branch reaches here. The letter row is keyed by newRecordId, so it shares the
            ' id of the event or activity just created, and it is flagged as manually generated.
            VendorLetter = New Letter
            With VendorLetter
                ' A Nothing or empty file name is stored as an empty string.
                .FileName = If(Not String.IsNullOrEmpty(documentFileName), documentFileName, String.Empty)
                .LetterId = newRecordId
                .VendorId = vendorId
                .LetterType = vendorLetterType
                .ManuallyGenerated = "Y"
                .Description = letterDescription
                .ActionDate = Now().Date 'truncate the time from database
            End With
            DBHelper.Save(VendorLetter)

            DBHelper.CommitTrans()
            ' retVal holds either a VendorEvent or a FollowupActivity, depending on the branch
            ' taken above.
            Return retVal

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
    ''' Return the vendor letter type object based on the vendorLetterTypecode passed
    ''' </summary>
    ''' <param name="vendorLetterTypecode"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetVendorLetterType(ByVal vendorLetterTypecode As VendorLetterTypeEnum) As VendorLetterType
        Dim vendorLetterTypes As New VendorLetterTypes
        Dim filters As New Filters
        Try
            ' The enum is converted to its numeric text for the LetterTypeId filter, e.g. a member
            ' with value 3 filters on "3".
            Dim tempVendorLetterType As String = vendorLetterTypecode
            filters.Add(New Filter("LetterTypeId", OperatorType.Equal, tempVendorLetterType), ComparerType.[And])
            DBHelper.Search(VendorLetterTypeMapping.GetMappings, vendorLetterTypes, filters)
            ' Only the first matching row is returned, and no match returns Nothing.
            If vendorLetterTypes.Count > 0 Then
                Return vendorLetterTypes.Item(0)
            Else
                Return Nothing
            End If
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
    ''' Get Vendor Letter Types object - load all the attributes into Vendor Letter Types corrections object
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetVendorLetterTypes() As VendorLetterTypes
        Try
            Dim vendorLetterTypes As New VendorLetterTypes
            ' There is no filter, so every letter type row is loaded.
            DBHelper.Search(VendorLetterTypeMapping.GetMappings, vendorLetterTypes)
            Return vendorLetterTypes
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
    ''' Starts no transaction of its own, and the Finally leaves the connection open while a
    ''' caller's transaction is in progress.
    ''' </summary>
    Public Sub SaveStampIssuance(ByVal stampIssuance As StampIssuance, ByVal eventID As Integer, ByVal followupActivityId As Integer)
        Try
            'since SaveEvent and SaveFollowupActivity could use different SeqNumbers entries we cannot rely on that when checking or fetching Ids
            'in this case the activity shouldn't be able to be logged x times (audit info), because it's a tracking thing
            stampIssuance.StampIssuanceId = eventID
            stampIssuance.StampIssuanceId = followupActivityId
            DBHelper.Save(stampIssuance)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

    Public Function GetVendorAgencies(ByVal vendorId As String) As VendorAgencies
        Dim VendorAgencies As New VendorAgencies
        Dim Filters As New Filters
        Try
            ' Returns every agency row whose VendorId equals vendorId. When none match, the new
            ' collection is returned as Search left it.
            Filters.Add(New Filter("VendorId", OperatorType.Equal, vendorId), ComparerType.[And])
            DBHelper.Search(VendorAgencyMapping.GetMappings, VendorAgencies, Filters)
            Return VendorAgencies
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

    Public Function GetOtherQuestionsWithCaption(ByVal vendorId As String) As OtherQuestions
        Dim Questions As New OtherQuestions
        Dim Filters As New Filters
        Try
            ' The first filter is raw SQL that matches each response to the VQSQUESTION row of the
            ' same survey and question id, so the caption mapping can read question columns. The
            ' second filter limits rows to one vendor.
            Filters.Add(New Filter("OTHERQUESTIONRESPONSE.SURVEYID = VQSQUESTION.surveyid and vqsotherquestionid = questionid "), ComparerType.[And])
            Filters.Add(New Filter("VendorId", OperatorType.Equal, vendorId), ComparerType.[And])
            DBHelper.Search(OtherQuestionWithCaptionMapping.GetMappings, Questions, Filters)
            Return Questions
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

    Public Function GetAppOtherQuestionsWithCaption(ByVal Id As String) As AppOtherQuestions
        Dim Questions As New AppOtherQuestions
        Dim Filters As New Filters
        Try
            ' This uses the same join as the vendor version, but against the application response
            ' table, and filters by FollowUpActivityId, so Id is a follow-up activity id passed as
            ' text.
            Filters.Add(New Filter("APPOTHERQUESTIONRESPONSE.SURVEYID = VQSQUESTION.surveyid and vqsotherquestionid = questionid "), ComparerType.[And])
            Filters.Add(New Filter("FollowUpActivityId", OperatorType.Equal, Id), ComparerType.[And])
            DBHelper.Search(AppOtherQuestionWithCaptionMapping.GetMappings, Questions, Filters)
            Return Questions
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
    ''' Delete vendor note
    ''' </summary>
    ''' <param name="VendorNote"></param>
    ''' <remarks></remarks>
    Public Sub DeleteVendorNote(ByVal VendorNote As VendorNote)
        Try
            ' Deletes the row identified by the note passed in. No transaction is opened here, so
            ' the delete stands on its own unless the caller opened one.
            DBHelper.Delete(VendorNote)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

    Public Function GetOtherOwnershipStructures() As OtherOwnershipStructures
        Dim otherOwnershipStructures As New OtherOwnershipStructures
        Try
            ' Loads all ownership structure rows with no filter.
            DBHelper.Search(OtherOwnershipStructureMapping.GetMappings, otherOwnershipStructures)
            Return otherOwnershipStructures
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
    ''' Saves changes to a vendor note.
    ''' </summary>
    Public Function SaveVendorNote(ByVal vendorNote As VendorNote) As VendorNote
        Dim _vendorNote As New VendorNote
        Try
            ' For an existing note, the stored row is loaded by id and only VendorId, Text, UserId
            ' and Description are copied onto it before saving, so columns not copied keep their
            ' stored values. A new note is saved exactly as passed.
            If Not vendorNote.IsNew Then
                _vendorNote.VendorNoteId = vendorNote.VendorNoteId
                DBHelper.Load(_vendorNote)
                _vendorNote.VendorId = vendorNote.VendorId
                _vendorNote.Text = vendorNote.Text
                _vendorNote.UserId = vendorNote.UserId
                _vendorNote.Description = vendorNote.Description
                DBHelper.Save(_vendorNote)
            Else
                DBHelper.Save(vendorNote)
            End If
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
        Return vendorNote
    End Function

    ''' <summary>
    ''' Saves Scheduled training for a list of vendors.
    ''' </summary>
    Public Function SaveScheduledTraining(ByVal vendorTrainingListItems As VendorTrainingListItems, ByVal trainingItem As TrainingScheduledItem, ByVal specialTrainingItem As SpecialTrainingItem, ByVal isLetterSent As Boolean) As VendorTrainingListItems
        'Same training event needs to be scheduled for all the vendors selected, so create an event
        'for each vendor selected
        Try
            ' One transaction covers all vendors, so a failure for any vendor also rolls back the
            ' events, letter activities and training rows already saved for earlier vendors.
            DBHelper.BeginTrans()

            Dim scheduledTrainingItems As New TrainingScheduledItems
            Dim specialScheduledTrainingItems As New SpecialTrainingItems

            For Each vendorTrainingListItem As VendorTrainingListItem In vendorTrainingListItems
                Dim newTrainingScheduledItem As New TrainingScheduledItem
                newTrainingScheduledItem.VendorId = vendorTrainingListItem.VendorId
                newTrainingScheduledItem.TrainingType = trainingItem.TrainingType
                newTrainingScheduledItem.ScheduledDate = trainingItem.ScheduledDate

                Dim newTrainingEvent As New VendorEvent
                newTrainingEvent.VendorId = vendorTrainingListItem.VendorId
                newTrainingEvent.Description = trainingItem.Description
                newTrainingEvent.StartDate = trainingItem.EventDate
                newTrainingEvent.Type = trainingItem.EventType
                newTrainingEvent.SanctionPoints = 0
                ' The saved event is stored on the list item, so the returned collection carries
                ' each vendor's new event.
                vendorTrainingListItem.VendorEvent = SaveEvent(newTrainingEvent)

                ' When a letter was sent, a type-12 follow-up activity dated today is created for
                ' each vendor and linked to that vendor's training event through an
                ' EventRelationship.
                If isLetterSent Then
                    Dim followupactivity As New FollowupActivity
                    followupactivity.Type = 12
                    followupactivity.StartDate = System.DateTime.Today
                    followupactivity.VendorId = vendorTrainingListItem.VendorId
                    SaveFollowupActivityWithUserIDFix(followupactivity)
                    Dim eventRelationship As New EventRelationship
                    eventRelationship.EventId = vendorTrainingListItem.VendorEvent.EventId
                    eventRelationship.FollowupActivityId = followupactivity.FollowUpActivityId
                    DBHelper.Save(eventRelationship)
                End If

                ' The scheduled training row is keyed by the training event's id and only queued
                ' here. It is saved in the fiscal-year loop below, after every vendor's event
                ' exists.
                newTrainingScheduledItem.TrainingId = newTrainingEvent.EventId
                scheduledTrainingItems.Add(newTrainingScheduledItem)

                ' Training type "4" also writes a SpecialTrainingItem that shares the event id,
                ' with comments, type code and schedule date copied from specialTrainingItem,
                ' which must not be Nothing in that case.
                If trainingItem.TrainingType = "4" Then
                    Dim newSpecialTrainingItem As New SpecialTrainingItem
                    newSpecialTrainingItem.SpecialTrainingId = newTrainingEvent.EventId
                    newSpecialTrainingItem.Comments = specialTrainingItem.Comments
                    newSpecialTrainingItem.SpecialTrainingTypeCode = specialTrainingItem.SpecialTrainingTypeCode
                    newSpecialTrainingItem.VendorId = newTrainingEvent.VendorId
                    newSpecialTrainingItem.ScheduleDate = specialTrainingItem.ScheduleDate
                    DBHelper.Save(newSpecialTrainingItem)
                End If
            Next

            ' Set the fiscal year for the training taking place
            For Each scheduledTrainingItem As TrainingScheduledItem In scheduledTrainingItems
                ' Each item's fiscal year comes from its own ScheduledDate through the shared
                ' utility, and this loop is where the scheduled rows are actually saved.
                scheduledTrainingItem.FiscalYear = WIC.Common.Utilities.GetFiscalYearForDate(scheduledTrainingItem.ScheduledDate)
                DBHelper.Save(scheduledTrainingItem)
            Next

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

        ' Returns the same collection that was passed in, now holding each vendor's saved training
        ' event.
        Return vendorTrainingListItems
    End Function

    ''' <summary>
    ''' Overload that takes the training fields as separate values instead of TrainingScheduledItem
    ''' and SpecialTrainingItem. trainingDate is the scheduled date, EventDate is the event start
    ''' date, and a type "4" special training row uses trainingDate as its schedule date.
    ''' </summary>
    Public Function SaveScheduledTraining(ByVal VendorTrainingListItems As VendorTrainingListItems, ByVal trainingDate As Date, ByVal EventDate As Date, ByVal trainingType As String, _
                                            ByVal trainingDescription As String, ByVal eventType As Integer, _
                                            ByVal specialTrainingType As String, ByVal specialTrainingDescription As String, _
                                            ByVal isLetterSent As Boolean) As VendorTrainingListItems

        'Same training event needs to be scheduled for all the vendors selected, so create an event
        'for each vendor selected
        Try
            DBHelper.BeginTrans()

            Dim scheduledTrainingItems As New TrainingScheduledItems
            Dim specialScheduledTrainingItems As New SpecialTrainingItems

            For Each VendorTrainingListItem As VendorTrainingListItem In VendorTrainingListItems
                Dim newTrainingScheduledItem As New TrainingScheduledItem
                newTrainingScheduledItem.VendorId = VendorTrainingListItem.VendorId
                newTrainingScheduledItem.TrainingType = trainingType
                newTrainingScheduledItem.ScheduledDate = trainingDate

                Dim newTrainingEvent As New VendorEvent
                newTrainingEvent.VendorId = VendorTrainingListItem.VendorId
                newTrainingEvent.Description = trainingDescription
                newTrainingEvent.StartDate = EventDate
                newTrainingEvent.Type = eventType
                newTrainingEvent.SanctionPoints = 0
                VendorTrainingListItem.VendorEvent = SaveEvent(newTrainingEvent)

                If isLetterSent Then
                    Dim followupactivity As New FollowupActivity
                    followupactivity.Type = 12
                    followupactivity.StartDate = System.DateTime.Today
                    followupactivity.VendorId = VendorTrainingListItem.VendorId
                    SaveFollowupActivityWithUserIDFix(followupactivity)
                    Dim eventRelationship As New EventRelationship
                    eventRelationship.EventId = VendorTrainingListItem.VendorEvent.EventId
                    eventRelationship.FollowupActivityId = followupactivity.FollowUpActivityId
                    DBHelper.Save(eventRelationship)
                End If
                newTrainingScheduledItem.TrainingId = newTrainingEvent.EventId
                scheduledTrainingItems.Add(newTrainingScheduledItem)

                If trainingType = "4" Then
                    Dim newSpecialTrainingItem As New SpecialTrainingItem
                    newSpecialTrainingItem.SpecialTrainingId = newTrainingEvent.EventId
                    newSpecialTrainingItem.Comments = specialTrainingDescription
                    newSpecialTrainingItem.SpecialTrainingTypeCode = specialTrainingType
                    newSpecialTrainingItem.VendorId = newTrainingEvent.VendorId
                    newSpecialTrainingItem.ScheduleDate = trainingDate
                    DBHelper.Save(newSpecialTrainingItem)
                End If
            Next

            ' Set the fiscal year for the training taking place
            For Each scheduledTrainingItem As TrainingScheduledItem In scheduledTrainingItems
                scheduledTrainingItem.FiscalYear = WIC.Common.Utilities.GetFiscalYearForDate(scheduledTrainingItem.ScheduledDate)
                DBHelper.Save(scheduledTrainingItem)
            Next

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

        Return VendorTrainingListItems
    End Function

    ''' <summary>
    ''' Gets the next Participant ID required for a new Vendor.
    ''' To run this function lookup the Special Programming for 'GetParticipantId'
    ''' for an example.
    ''' </summary>
    ''' <returns>8 Character string Participant ID</returns>
    ''' <remarks>
    ''' </remarks>
    ''' 
    Public Function GetParticipantId() As String
        Try
            ' A transaction wraps the call, so the stored procedure's work is committed only after
            ' the new id has been read, and rolled back if reading it fails.
            DBHelper.BeginTrans()
            ' The inner handler only rethrows, and the outer handler performs the rollback.
            Try
                ' The batch declares an 8-character output variable, has the stored procedure
                ' GetNextWicId fill it with 'WebService' as its first argument, and then selects
                ' the variable so ExecuteScalar returns the new id as a string.
                Dim sql As String = ("declare @p1 varchar(8)" + ChrW(13) + ChrW(10)) _
                            + ("exec dbo.GetNextWicId 'WebService', @p1 output" + ChrW(13) + ChrW(10)) _
                            + "select @p1"
                Dim newWicId As String = CType(DBHelper.ExecuteScalar(sql), String)

                DBHelper.CommitTrans()
                Return newWicId
            Catch ex As Exception
                Throw ex
            End Try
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
    ''' Gets the Minimum Vendor ID length from the Vendor table.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>
    ''' </remarks>
    ''' 

    Public Function GetMinimumVendorIDLength() As Integer
        Dim vendorIDLen As Integer
        Try
            ' This read runs in its own transaction, which is committed once the value has been
            ' read.
            DBHelper.BeginTrans()
            Try
                ' LEN measures each ID and MIN takes the shortest. For text IDs "10000" and "9",
                ' the result is 1. An empty table gives NULL, which CInt cannot convert.
                Dim sql As String = "Select min(LEN(vendorid)) from vendor"
                vendorIDLen = CInt(DBHelper.ExecuteScalar(sql))

                DBHelper.CommitTrans()
                Return vendorIDLen
            Catch ex As Exception
                Throw ex
            End Try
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
    ''' Loads one compliance buy by id, then fills its FoodPrescriptions from FoodInstrumentsManager
    ''' using the StateWicId, ActionDate and DateOfBirth read from the loaded row, so Load must run
    ''' first.
    ''' </summary>
    Public Function GetComplianceBuy(ByVal complianceBuyId As Integer) As ComplianceBuy
        Dim foodInstrumentsManager As New FoodInstruments.FoodInstrumentsManager

        Try
            Dim complianceBuy As New ComplianceBuy
            complianceBuy.ComplianceBuyId = complianceBuyId
            DBHelper.Load(complianceBuy)

            'get the food prescriptions
            complianceBuy.FoodPrescriptions = foodInstrumentsManager.GetFoodPrescriptions(complianceBuy.StateWicId, _
             complianceBuy.ActionDate, complianceBuy.DateOfBirth)

            Return complianceBuy
        Catch ex As Exception
            Throw ex
        Finally
            foodInstrumentsManager = Nothing

            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

#End Region

End Class
