' Deletes vendor event records and follow-up activity records by id. Two private dispatchers pick
' a per-type helper from the type enum, and each helper works through DBHelper. Most helpers set
' the key, Load the row and then Delete it. Some helpers also undo side effects, such as clearing
' a stamp's deactivation date, restoring a vendor's old stamp or status, or clearing an audit's
' completion date. Every method shares the DBHelper connection and closes it in its Finally block
' only when DBHelper.inTransaction is false, so a caller that wants several deletes to share one
' open connection must start a transaction first.
Imports WIC.Common

Partial Public Class VendorManager
    Inherits WIC.Common.BusinessManagerBase

#Region " Private Constants "

#End Region

#Region " Private Members "

#End Region

#Region " Deletion methods of Event Data Records "

    ''' <summary>
    ''' Deletion of an event data record of specific type identified by the event Id.
    ''' </summary>
    ''' <param name="eventId">Event data record Id.</param>
    ''' <param name="eventType">Type of event data record to delete.</param>
    Private Sub DeleteEventDataRecords(ByVal eventId As Integer, ByVal eventType As EventsTypeEnum)
        ' Each Catch in this group rethrows the exception, so any failure in a helper reaches the
        ' caller, while the Finally block still runs its connection check.
        Try
            Select Case eventType
                ' ID record events fall through with no database work, so the call returns
                ' normally instead of reaching the NotImplementedException in Case Else.
                Case EventsTypeEnum.IDRecord
                    'Can't delete Id records; therefore, do nothing.
                Case EventsTypeEnum.Applicant
                    DeleteApplicant(eventId)
                Case EventsTypeEnum.Complaint
                    DeleteComplaint(eventId)
                Case EventsTypeEnum.ComplianceBuy
                    DeleteComplianceBuy(eventId)
                ' Renewal events are also a silent no-op: nothing is deleted and nothing is
                ' thrown.
                Case EventsTypeEnum.Renewals
                    'Currently not implemented
                Case EventsTypeEnum.Termination
                    DeleteTermination(eventId)
                ' Monitoring visits and new vendor authorizations take the same path, so deleting
                ' either by id removes a MonitoringVisit row and its child rows.
                Case EventsTypeEnum.MonitoringVisit, EventsTypeEnum.NewVendorAuthorization
                    DeleteMonitoringVisit(eventId)
                Case EventsTypeEnum.ScheduleMonitoringVisit
                    ' The scheduled visit helper takes the id as a string, so an id of 42 is
                    ' passed as "42", and its second argument is passed as Nothing.
                    DeleteScheduledMonitoringVisits(CStr(eventId), Nothing)
                Case EventsTypeEnum.StampReplacement
                    DeleteStampReplacement(eventId)
                Case EventsTypeEnum.LetterSent
                    DeleteLetterSent(eventId)
                Case EventsTypeEnum.SanctionAssesed
                    DeleteSanctionsAccessed(eventId)
                ' All three returned check event types map to one bundle fetched by the event id,
                ' and the bundle is wrapped in a one-item ReturnedCheckBundles collection because
                ' the delete helper takes a collection.
                Case EventsTypeEnum.ApprovedChecks, EventsTypeEnum.ApprovedChecksAdjustedPayment, EventsTypeEnum.NotApprovedChecks
                    Dim cbBundles As ReturnedCheckBundles = New ReturnedCheckBundles()
                    Dim cbBundle As ReturnedCheckBundle = New ReturnedCheckBundle()

                    cbBundle = GetFoodCheckBundle(eventId)
                    cbBundles.Add(cbBundle)

                    ' cbBundles is constructed just above, so the delete runs with the single
                    ' bundle that GetFoodCheckBundle returned.
                    If cbBundles IsNot Nothing Then
                        DeleteReturnedCheckBundle(cbBundles)
                    End If

                    cbBundles = Nothing
                    cbBundle = Nothing
                Case EventsTypeEnum.Hearing
                    DeleteHearing(eventId)
                Case EventsTypeEnum.TerminatedStamp
                    DeleteTerminateStamp(eventId)
                Case EventsTypeEnum.TelephoneCall
                    DeleteTelephoneCall(eventId)
                Case EventsTypeEnum.SpecialTraining
                    DeleteSpecialTraining(eventId)
                ' Annual, new vendor and interactive scheduled trainings share one
                ' TrainingScheduledItem delete keyed by the event id.
                Case EventsTypeEnum.AnnualTrainingScheduled, EventsTypeEnum.NewVendorTraining, EventsTypeEnum.InteractiveTrainingScheduled
                    DeleteTrainingScheduled(eventId)
                Case EventsTypeEnum.InventoryAudit
                    ' The event id goes in as the occurrence id, and 0 is passed as the
                    ' InvAuditID, so the stored procedure receives "id,0".
                    DeleteInvAudit(eventId, 0)
                Case EventsTypeEnum.SnapAction
                    DeleteVendorEventSNAP(eventId)
                Case EventsTypeEnum.Claim
                    DeleteVendorClaim(eventId)
                Case EventsTypeEnum.Document
                    DeleteDocument(eventId)
                Case EventsTypeEnum.EducationalBuy
                    DeleteEducationalBuy(eventId)
                Case EventsTypeEnum.ComplianceInvestigation
                    DeleteVendorInvestigation(eventId)
                Case Else
                    ' Any enum value without its own Case, including values added to
                    ' EventsTypeEnum later, ends here, and the message carries the enum name
                    ' produced by FromEnumValueToString.
                    Dim msg As String = "Deletion of " & Common.Utilities.FromEnumValueToString(GetType(EventsTypeEnum), eventType) & " events is not fully implemented."
                    Throw New System.NotImplementedException(msg)
            End Select
        Catch ex As Exception
            Throw ex
        Finally
            ' Inside a transaction the connection stays open so that later steps of the same
            ' transaction can keep using it.
            If (Not DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Setting ApplicantId before Load makes Load fill the record by that key, and Delete then acts
    ''' on the loaded object.
    ''' </summary>
    Private Sub DeleteApplicant(ByVal eventId As Integer)
        Dim applicantRecord As New Common.Applicant
        Try
            applicantRecord.ApplicantId = eventId
            DBHelper.Load(DirectCast(applicantRecord, DRALENIA.BPDS.BusinessObject))
            DBHelper.Delete(DirectCast(applicantRecord, DRALENIA.BPDS.BusinessObject))
        Catch ex As Exception
            Throw ex
        Finally
            If (Not DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Same key, Load, Delete sequence as the applicant helper, keyed by ComplaintId.
    ''' </summary>
    Private Sub DeleteComplaint(ByVal id As Integer)
        Dim complaintRecord As New Complaint
        Try
            complaintRecord.ComplaintId = id
            DBHelper.Load(DirectCast(complaintRecord, DRALENIA.BPDS.BusinessObject))
            DBHelper.Delete(DirectCast(complaintRecord, DRALENIA.BPDS.BusinessObject))
        Catch ex As Exception
            Throw ex
        Finally
            complaintRecord = Nothing
            If (Not DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The compliance buy is fetched through GetComplianceBuy rather than a bare Load, so its
    ''' FoodPrescriptions collection is populated before the loop below runs.
    ''' </summary>
    Private Sub DeleteComplianceBuy(ByVal complianceBuyId As Integer)
        Dim foodInstruVenderMgr As New WIC.FoodInstruments.FoodInstrumentsManager
        Dim complianceBuyRecord As New ComplianceBuy
        Try
            complianceBuyRecord = GetComplianceBuy(complianceBuyId)
            ' Each prescription is removed through FoodInstrumentsManager by the buy's StateWicId
            ' and the prescription's date, and the buy row itself is deleted only after every
            ' prescription has been removed.
            For Each foodPresc As WIC.FoodInstruments.FoodPrescription In complianceBuyRecord.FoodPrescriptions
                foodInstruVenderMgr.DeleteFoodPrescription(complianceBuyRecord.StateWicId, foodPresc.PrescriptionDate)
            Next
            DBHelper.Delete(DirectCast(complianceBuyRecord, DRALENIA.BPDS.BusinessObject))
        Catch ex As Exception
            Throw ex
        Finally
            foodInstruVenderMgr = Nothing
            complianceBuyRecord = Nothing
            If (Not DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Reverses a termination. It deletes the TermDisqualification row, then clears
    ''' DeActBankEffectiveDate on the stamp currently assigned to that vendor.
    ''' </summary>
    Private Sub DeleteTermination(ByVal eventFollowupId As Integer)
        Dim termDis As New TermDisqualification
        Try
            termDis.TermDisqualificationId = eventFollowupId
            DBHelper.Load(DirectCast(termDis, DRALENIA.BPDS.BusinessObject))
            DBHelper.Delete(DirectCast(termDis, DRALENIA.BPDS.BusinessObject))
            ' termDis.VendorId is read after Delete from the object already loaded into memory, so
            ' the vendor lookup still works once the row is gone.
            Dim vendorApp As New Vendor_App
            vendorApp = GetVendor(termDis.VendorId)
            Dim stamp As New VendorStamp
            stamp = GetVendorStamp(vendorApp.StampNumber)
            ' Setting the date to Nothing clears the stamp's deactivation date, and the Save call
            ' writes that change back.
            stamp.DeActBankEffectiveDate = Nothing
            DBHelper.Save(DirectCast(stamp, DRALENIA.BPDS.BusinessObject))
        Catch ex As Exception
            Throw ex
        Finally
            termDis = Nothing
            If (Not DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Child rows go first: visit reasons, then monitoring areas, then interviewed reps, all
    ''' fetched by the visit id. The visit row itself is loaded and deleted last.
    ''' </summary>
    Private Sub DeleteMonitoringVisit(ByVal id As Integer)
        Dim reasons As New MonitoringVisitReasons
        Dim visitRecord As New MonitoringVisit
        Dim areas As New MonitoringAreas
        Dim violationList As New Violations
        Dim reps As New InterviewedReps
        Try
            reasons = GetMonitoringVisitReasons(id)
            For Each reason As MonitoringVisitReason In reasons
                DBHelper.Delete(DirectCast(reason, DRALENIA.BPDS.BusinessObject))
            Next
            areas = GetMonitoringAreas(id)
            For Each area As MonitoringArea In areas
                DBHelper.Delete(DirectCast(area, DRALENIA.BPDS.BusinessObject))
            Next
            reps = GetInterviewedReps(id)
            For Each rep As InterviewedRep In reps
                DBHelper.Delete(DirectCast(rep, DRALENIA.BPDS.BusinessObject))
            Next
            ' The visit is keyed by the same id used for the child lookups above.
            visitRecord.MonitoringVisitId = id
            DBHelper.Load(DirectCast(visitRecord, DRALENIA.BPDS.BusinessObject))
            DBHelper.Delete(DirectCast(visitRecord, DRALENIA.BPDS.BusinessObject))
        Catch ex As Exception
            Throw ex
        Finally
            visitRecord = Nothing
            reps = Nothing
            areas = Nothing
            violationList = Nothing
            If (Not DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Reverses a stamp replacement. newStampNumber and isImposedAsTerminated are declared outside
    ''' the Try so the whole method can use them.
    ''' </summary>
    Private Sub DeleteStampReplacement(ByVal id As Integer)
        Dim newStampNumber As String
        Dim isImposedAsTerminated As Boolean = False
        Try
            Dim vendorId, oldStampNumber As String
            Dim oldStamp As VendorStamp
            Dim stampReplaceItem As StampReplacementItem
            Dim vendorApp As Vendor_App
            Dim stampHist As VendorStampHistory
            Dim newStamp As VendorStamp

            stampReplaceItem = New StampReplacementItem
            stampReplaceItem.ReplaceStampId = id
            ' The replacement item is loaded first to capture the vendor id and both stamp
            ' numbers, because those values are needed after its row is deleted.
            DBHelper.Load(DirectCast(stampReplaceItem, DRALENIA.BPDS.BusinessObject))
            vendorId = stampReplaceItem.VendorId
            oldStampNumber = stampReplaceItem.OldStampNumber
            newStampNumber = stampReplaceItem.NewStampNumber
            DBHelper.Delete(DirectCast(stampReplaceItem, DRALENIA.BPDS.BusinessObject))
            stampReplaceItem = Nothing

            ' Delete the new stamp history
            stampHist = New VendorStampHistory
            ' The stamp history row uses the same id as the replacement item, so the id is set
            ' directly as VendorStampHistoryId.
            stampHist.VendorStampHistoryId = id
            DBHelper.Load(DirectCast(stampHist, DRALENIA.BPDS.BusinessObject))
            ' A history Status of "T" sets isImposedAsTerminated, and that flag keeps the new
            ' stamp record from being deleted further down.
            If stampHist.Status = "T" Then
                isImposedAsTerminated = True
            Else
                isImposedAsTerminated = False
            End If
            DBHelper.Delete(DirectCast(stampHist, DRALENIA.BPDS.BusinessObject))
            stampHist = Nothing

            If Not isImposedAsTerminated Then
                ' Delete the new stamp
                newStamp = New VendorStamp
                newStamp.StampNumber = newStampNumber
                DBHelper.Load(DirectCast(newStamp, DRALENIA.BPDS.BusinessObject))
                ' IsNew still being true after Load means no row matched the stamp number, so
                ' Delete is called only for a stamp that exists.
                If Not newStamp.IsNew() Then
                    DBHelper.Delete(DirectCast(newStamp, DRALENIA.BPDS.BusinessObject))
                End If
            End If

            ' Restore the old stamp
            oldStamp = New VendorStamp
            oldStamp.StampNumber = oldStampNumber
            DBHelper.Load(DirectCast(oldStamp, DRALENIA.BPDS.BusinessObject))
            ' The old stamp gets its deactivation date cleared only if it exists, and the Save
            ' call writes that change back.
            If Not oldStamp.IsNew() Then
                oldStamp.DeActBankEffectiveDate = Nothing
                DBHelper.Save(DirectCast(oldStamp, DRALENIA.BPDS.BusinessObject))
            End If

            ' Restore the old stamp to the vendor
            vendorApp = New Vendor_App
            ' GetVendor replaces the instance created on the line above. The vendor then gets
            ' oldStampNumber back and is saved through SaveVendor_App.
            vendorApp = GetVendor(vendorId)
            vendorApp.StampNumber = oldStampNumber
            SaveVendor_App(vendorApp)
        Catch ex As Exception
            Throw ex
        Finally
            If (Not DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Letters are removed by LetterId, but only when the loaded VendorId is neither DBNull nor an
    ''' empty string; otherwise the call does nothing.
    ''' </summary>
    Private Sub DeleteLetterSent(ByVal eventFollowupId As Integer)
        Dim letterRecord As New Letter
        Try
            letterRecord.LetterId = eventFollowupId
            DBHelper.Load(DirectCast(letterRecord, DRALENIA.BPDS.BusinessObject))
            If (Not IsDBNull(letterRecord.VendorId)) AndAlso letterRecord.VendorId <> "" Then
                DBHelper.Delete(DirectCast(letterRecord, DRALENIA.BPDS.BusinessObject))
            End If
        Catch ex As Exception
            Throw ex
        Finally
            If (Not DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Same key, Load, Delete sequence, keyed by SanctionId.
    ''' </summary>
    Private Sub DeleteSanctionsAccessed(ByVal eventId As Integer)
        Dim sanctionRecord As New Sanction
        Try
            sanctionRecord.SanctionId = eventId
            DBHelper.Load(DirectCast(sanctionRecord, DRALENIA.BPDS.BusinessObject))
            DBHelper.Delete(DirectCast(sanctionRecord, DRALENIA.BPDS.BusinessObject))
        Catch ex As Exception
            Throw ex
        Finally
            If (Not DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Reverses a stamp termination. stampNumber is filled only when the terminate record is found,
    ''' and the stamp update at the end uses that captured value.
    ''' </summary>
    Private Sub DeleteTerminateStamp(ByVal eventId As Integer)
        Dim stampNumber As String = String.Empty
        Dim terminatestamp As New TerminateStampItem
        Dim vendorStamphist As New VendorStampHistory
        Dim stampRecord As New VendorStamp
        Try
            terminatestamp.TerminateStampId = eventId
            DBHelper.Load(DirectCast(terminatestamp, DRALENIA.BPDS.BusinessObject))
            If Not terminatestamp.IsNew() Then
                stampNumber = terminatestamp.StampNumber
                DBHelper.Delete(DirectCast(terminatestamp, DRALENIA.BPDS.BusinessObject))
            End If

            ' The stamp history row shares the event id, and it is deleted only if Load finds it.
            vendorStamphist.VendorStampHistoryId = eventId
            DBHelper.Load(DirectCast(vendorStamphist, DRALENIA.BPDS.BusinessObject))
            If Not vendorStamphist.IsNew() Then
                DBHelper.Delete(DirectCast(vendorStamphist, DRALENIA.BPDS.BusinessObject))
            End If

            stampRecord.StampNumber = stampNumber
            DBHelper.Load(DirectCast(stampRecord, DRALENIA.BPDS.BusinessObject))
            ' If a stamp is found, its deactivation date is cleared and the change is saved, which
            ' undoes the termination on the stamp itself.
            If Not stampRecord.IsNew() Then
                stampRecord.DeActBankEffectiveDate = Nothing
                DBHelper.Save(DirectCast(stampRecord, DRALENIA.BPDS.BusinessObject))
            End If
        Catch ex As Exception
            Throw ex
        Finally
            terminatestamp = Nothing
            vendorStamphist = Nothing
            stampRecord = Nothing
            If (Not DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The record is fetched with GetTelephoneCall, which replaces the instance created just above,
    ''' and is then deleted.
    ''' </summary>
    Private Sub DeleteTelephoneCall(ByVal telephoneCallId As Integer)
        Try
            Dim callRecord As New TelephoneCall
            callRecord = GetTelephoneCall(telephoneCallId)
            DBHelper.Delete(DirectCast(callRecord, DRALENIA.BPDS.BusinessObject))
            callRecord = Nothing
        Catch ex As Exception
            Throw ex
        Finally
            If (Not DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The record is fetched with GetEducationalBuy and then deleted, in the same way as the
    ''' telephone call helper.
    ''' </summary>
    Private Sub DeleteEducationalBuy(ByVal EducationalBuyId As Integer)
        Try
            Dim educationalBuyRecord As New EducationalBuy
            educationalBuyRecord = GetEducationalBuy(EducationalBuyId)
            DBHelper.Delete(DirectCast(educationalBuyRecord, DRALENIA.BPDS.BusinessObject))
            educationalBuyRecord = Nothing
        Catch ex As Exception
            Throw ex
        Finally
            If (Not DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' A special training shares its id with a scheduled training, so the scheduled row is removed
    ''' first and the SpecialTrainingItem is removed second.
    ''' </summary>
    Private Sub DeleteSpecialTraining(ByVal id As Integer)
        Dim specialTraining As New SpecialTrainingItem
        Try
            DeleteTrainingScheduled(id)
            specialTraining.SpecialTrainingId = id
            DBHelper.Load(DirectCast(specialTraining, DRALENIA.BPDS.BusinessObject))
            DBHelper.Delete(DirectCast(specialTraining, DRALENIA.BPDS.BusinessObject))
        Catch ex As Exception
            Throw ex
        Finally
            specialTraining = Nothing
            If (Not DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' This helper serves three scheduled training event types and is also called from
    ''' DeleteSpecialTraining, always keyed by TrainingId.
    ''' </summary>
    Private Sub DeleteTrainingScheduled(ByVal id As Integer)
        Dim trainingScheduled As New TrainingScheduledItem
        Try
            trainingScheduled.TrainingId = id
            DBHelper.Load(DirectCast(trainingScheduled, DRALENIA.BPDS.BusinessObject))
            DBHelper.Delete(DirectCast(trainingScheduled, DRALENIA.BPDS.BusinessObject))
        Catch ex As Exception
            Throw ex
        Finally
            trainingScheduled = Nothing
            If (Not DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

#End Region

#Region " Deletion methods of Follow-up Activity Data Records "

    ''' <summary>
    ''' Deletion of a follow-up activity data record of specific type identified by the 
    ''' activity Id.
    ''' </summary>
    Private Sub DeleteFollowupActivityDataRecords(ByVal activityId As Integer, ByVal followupActivityType As FollowupActivitiesTypeEnum)
        ' Several follow-up types reuse the event helpers above, such as compliance buy,
        ' termination, monitoring visit, letter, sanction, telephone call, inventory audit,
        ' document and educational buy, so both dispatchers delete those records in the same way.
        Try
            Select Case followupActivityType
                ' Complaint follow-ups and, further down, application wizard follow-ups are
                ' deliberate no-ops that return without deleting anything.
                Case FollowupActivitiesTypeEnum.Complaint
                    'Can't delete complaint follow-up records; therefore, do nothing.
                Case FollowupActivitiesTypeEnum.LogApplication
                    DeleteLogApplicant(activityId)
                Case FollowupActivitiesTypeEnum.ComplianceBuy
                    DeleteComplianceBuy(activityId)
                Case FollowupActivitiesTypeEnum.ComplianceBuyReturned
                    DeleteReturnedComplianceBuy(activityId)
                Case FollowupActivitiesTypeEnum.ApplicationWizard
                    'Can't delete application wizard follow-up records; therefore, do nothing.
                Case FollowupActivitiesTypeEnum.Termination
                    DeleteTermination(activityId)
                Case FollowupActivitiesTypeEnum.MonitoringVisit
                    DeleteMonitoringVisit(activityId)
                Case FollowupActivitiesTypeEnum.LetterSent
                    DeleteLetterSent(activityId)
                Case FollowupActivitiesTypeEnum.ViolationFound
                    DeleteViolation(activityId)
                Case FollowupActivitiesTypeEnum.SanctionAssessed
                    DeleteSanctionsAccessed(activityId)
                Case FollowupActivitiesTypeEnum.VendorDenial
                    DeleteDenial(activityId)
                ' Stamp issuance follow-ups return normally without deleting anything.
                Case FollowupActivitiesTypeEnum.StampIssuance
                    'Currently not implemented
                Case FollowupActivitiesTypeEnum.SignaturePageReturned
                    DeleteSignaturePageReturned(activityId)
                Case FollowupActivitiesTypeEnum.AdminReviewDecision
                    DeleteFinalDisposition(activityId)
                Case FollowupActivitiesTypeEnum.Hearing
                    DeleteHearing(activityId)
                Case FollowupActivitiesTypeEnum.AdminReview
                    DeleteAppeal(activityId)
                Case FollowupActivitiesTypeEnum.Disqualification
                    DeleteDisqualification(activityId)
                Case FollowupActivitiesTypeEnum.FinesCollected
                    DeleteFinesCollected(activityId)
                Case FollowupActivitiesTypeEnum.FirstDenialLetterReturned
                    DeleteFirstDenialLetterReturned(activityId)
                Case FollowupActivitiesTypeEnum.RescheduledHearingDate
                    DeleteRescheduledHearingDate(activityId)
                Case FollowupActivitiesTypeEnum.ComplaintsResolved
                    DeleteResolvedComplaint(activityId)
                Case FollowupActivitiesTypeEnum.SecondDenialLetterReturned
                    DeleteSecondDenialLetterReturned(activityId)
                Case FollowupActivitiesTypeEnum.StampReturned
                    DeleteStampReturned(activityId)
                Case FollowupActivitiesTypeEnum.Probation
                    DeleteProbationWithRelatedReasons(activityId)
                ' Special training attendance and the three other attended types below all go
                ' through DeleteTrainingAttended.
                Case FollowupActivitiesTypeEnum.SpecialTrainingAttended
                    DeleteTrainingAttended(activityId)
                Case FollowupActivitiesTypeEnum.ReinstateVendorandVendorStamp
                    DeleteReinstate(activityId)
                Case FollowupActivitiesTypeEnum.TelephoneCall
                    DeleteTelephoneCall(activityId)
                Case FollowupActivitiesTypeEnum.AnnualTrainingAttended, FollowupActivitiesTypeEnum.NewVendorTrainingAttended, FollowupActivitiesTypeEnum.InteractiveTrainingAttended
                    DeleteTrainingAttended(activityId)
                Case FollowupActivitiesTypeEnum.InventoryAudit
                    ' As in the event dispatcher, the activity id is passed as the occurrence id,
                    ' and 0 is passed as the InvAuditID.
                    DeleteInvAudit(activityId, 0)
                Case FollowupActivitiesTypeEnum.InventoryAuditComplete
                    DeleteInvAuditComplete(activityId)
                Case FollowupActivitiesTypeEnum.CivilMoneyPenalty
                    DeleteCivilMoneyPenalty(activityId)
                Case FollowupActivitiesTypeEnum.Fine
                    ' A fine is removed in two calls keyed by the same activity id: first the fine
                    ' record, then its violations.
                    DeleteVendorFine(activityId)
                    DeleteVendorFineViolations(activityId)
                Case FollowupActivitiesTypeEnum.Rescission
                    DeleteRescission(activityId)
                Case FollowupActivitiesTypeEnum.Collection
                    DeleteVendorCollection(activityId)
                Case FollowupActivitiesTypeEnum.CertificationStep
                    DeleteCustomActivity(activityId)
                Case FollowupActivitiesTypeEnum.CorrectiveActionPlan
                    DeleteCorrectiveActionPlan(activityId)
                Case FollowupActivitiesTypeEnum.CorrectiveAction
                    DeleteCorrectiveAction(activityId)
                ' MonitoringVisitCompleted has an empty body, so it neither deletes anything nor
                ' throws.
                Case FollowupActivitiesTypeEnum.MonitoringVisitCompleted
                Case FollowupActivitiesTypeEnum.Document
                    DeleteDocument(activityId)
                Case FollowupActivitiesTypeEnum.EducationalBuy
                    DeleteEducationalBuy(activityId)
                Case FollowupActivitiesTypeEnum.CostContainment
                    DeleteCostContainment(activityId)
                Case FollowupActivitiesTypeEnum.WaitingList
                    DeleteVendorWaitList(activityId)
                Case FollowupActivitiesTypeEnum.ComplianceInvestigationCompleted
                    ' This branch passes the class member mParentEventID, not activityId, so that
                    ' member must already hold the parent event's id when this type is deleted.
                    DeleteFinishInvestigationEvent(mParentEventID)
                Case FollowupActivitiesTypeEnum.AbuseNoted
                    DeleteAbuseNoted(activityId)
                Case Else
                    ' Unhandled follow-up types raise NotImplementedException, and the message
                    ' includes the enum name.
                    Dim msg As String = "Deletion of " & Common.Utilities.FromEnumValueToString(GetType(FollowupActivitiesTypeEnum), followupActivityType) & " follow-up activities is not fully implemented."
                    Throw New System.NotImplementedException(msg)
            End Select
        Catch ex As Exception
            Throw ex
        Finally
            If (Not DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Reverses a waiting list entry. It reads PriorStatus and Vendorid from the row with two
    ''' scalar queries, puts the vendor back to that status, and deletes the row only after both
    ''' values have been read.
    ''' </summary>
    Private Sub DeleteVendorWaitList(ByVal FollowupID As Integer)
        Dim SQLstr As String
        Dim PriorStatus As String = String.Empty
        Dim VendorID As String = String.Empty
        Dim VendorApp As Vendor_App
        Try
            SQLstr = " Select PriorStatus from vendorwaitinglist where Waitinglistid=" & FollowupID
            ' The scalar result is converted with CStr, so the vendor's CurrentStatus later
            ' receives the prior status text as stored.
            PriorStatus = CStr(DBHelper.ExecuteScalar(SQLstr))

            SQLstr = " Select Vendorid from vendorwaitinglist where Waitinglistid=" & FollowupID
            VendorID = CStr(DBHelper.ExecuteScalar(SQLstr))

            VendorApp = New Vendor_App
            VendorApp = GetVendor(VendorID)

            ' The vendor is updated only if GetVendor found a row. In that case CurrentStatus is
            ' set to the prior status and LastStatusChangeDate to today, and both are saved before
            ' the waiting list row is deleted.
            If Not VendorApp.IsNew Then
                With VendorApp
                    .CurrentStatus = PriorStatus
                    .LastStatusChangeDate = Date.Today
                End With
                SaveVendor_App(VendorApp)
            End If

            ' The waiting list row is deleted whether or not a vendor was found above.
            SQLstr = " Delete from vendorwaitinglist where Waitinglistid=" & FollowupID
            DBHelper.ExecuteNonQuery(SQLstr)
        Catch ex As Exception
            Throw ex
        Finally
            If (Not DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' No InvAudit row is deleted here. CompletedDate is set back to null on every audit whose
    ''' CompletedFollowupID equals this follow-up id, which returns the audit to an uncompleted
    ''' state.
    ''' </summary>
    Private Sub DeleteInvAuditComplete(ByVal FollowupID As Integer)
        Try
            DBHelper.ExecuteNonQuery(" update InvAudit set CompletedDate=null where not CompletedFollowupID is null and CompletedFollowupID=" & FollowupID)
        Catch ex As Exception
            Throw ex
        Finally
            If (Not DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' The public entry point for inventory audit deletes. Both ids are concatenated into the EXEC
    ''' text, so an OccurenceID of 15 and an InvAuditID of 0 send "EXEC  uspVendorDeleteInvAudit
    ''' 15,0".
    ''' </summary>
    Public Sub DeleteInvAudit(ByVal OccurenceID As Integer, ByVal InvAuditID As Integer)
        Try
            DBHelper.ExecuteNonQuery("EXEC  uspVendorDeleteInvAudit  " & OccurenceID & "," & InvAuditID)

        Catch ex As Exception
            Throw ex
        Finally
            If (Not DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The same stored procedure is called with only the occurrence id and a trailing semicolon, so
    ''' an id of 15 sends "EXEC  uspVendorDeleteInvAudit  15;".
    ''' </summary>
    Private Sub DeleteInvAuditByInvAuditID(ByVal OccurenceID As Integer)
        Try
            DBHelper.ExecuteNonQuery("EXEC  uspVendorDeleteInvAudit  " & OccurenceID & ";")

        Catch ex As Exception
            Throw ex
        Finally
            If (Not DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' A logged application is removed as a ReceivedApplication row keyed by ApplicationReceivedId,
    ''' using the usual Load then Delete sequence.
    ''' </summary>
    Private Sub DeleteLogApplicant(ByVal id As Integer)
        Dim receivedApp As New ReceivedApplication
        Try
            receivedApp.ApplicationReceivedId = id
            DBHelper.Load(DirectCast(receivedApp, DRALENIA.BPDS.BusinessObject))
            DBHelper.Delete(DirectCast(receivedApp, DRALENIA.BPDS.BusinessObject))
        Catch ex As Exception
            Throw ex
        Finally
            If (Not DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

#End Region

End Class
