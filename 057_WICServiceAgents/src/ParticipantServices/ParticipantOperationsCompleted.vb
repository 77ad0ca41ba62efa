' Routes each asynchronous call of the Participant SOAP client back to its own completion event.
' The constructor runs the base constructor and then binds each of the thirty-six
' SendOrPostCallback fields to its matching private handler, so every field is set before any call
' can start. When an asynchronous call ends, the base class posts that field's callback with an
' InvokeCompletedEventArgs. The handler then raises the matching Completed event with the call's
' results, error, cancel flag and user state, or does nothing when no handler is attached.
Option Strict Off
Option Explicit On

Namespace ParticipantServices

    ''' <summary>
    ''' The completion callbacks of the Participant client's asynchronous calls: each ...Async call
    ''' hands the service its ...OperationCompleted callback, set here when the client is built, and
    ''' the callback raises the matching ...Completed event with the call's results.
    ''' </summary>
    Partial Public Class Participant
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Each field holds one completion delegate bound to this instance. All of them are
        ''' assigned in the constructor below and nowhere else in this code.
        ''' </summary>
        Private GetDuplicateParticipantOperationCompleted As System.Threading.SendOrPostCallback
        Private SaveDuplicateParticipantOperationCompleted As System.Threading.SendOrPostCallback
        Private GetDuplicateParticipantsByStateWicIDOperationCompleted As System.Threading.SendOrPostCallback
        Private GetNutritionAssessmentMismatchesCertificationOperationCompleted As System.Threading.SendOrPostCallback
        Private GetAllWaitingListProfilesOperationCompleted As System.Threading.SendOrPostCallback
        Private GetPriorityWICStatusReferencesOperationCompleted As System.Threading.SendOrPostCallback
        Private UpdateWLEligibilityProfileOperationCompleted As System.Threading.SendOrPostCallback
        Private SurveyItemIsInUseOperationCompleted As System.Threading.SendOrPostCallback
        Private UpdateRiskFactorCategoriesOperationCompleted As System.Threading.SendOrPostCallback
        Private IsEBTHouseholdAccountStatusActiveOperationCompleted As System.Threading.SendOrPostCallback
        Private SetEBTHouseholdAccountStatusActiveOperationCompleted As System.Threading.SendOrPostCallback
        ''' <summary>
        ''' This preprocess callback and the one on the next line are separate, so the two batch
        ''' queries report through different events.
        ''' </summary>
        Private GetParticipantsForBatchPreprocessOperationCompleted As System.Threading.SendOrPostCallback
        Private GetParticipantsForBatchOperationCompleted As System.Threading.SendOrPostCallback
        Private GetMailCitiesByLocationOperationCompleted As System.Threading.SendOrPostCallback
        Private SetParticipantsToBatchOperationCompleted As System.Threading.SendOrPostCallback
        Private UpdateParticipantForBatchOperationCompleted As System.Threading.SendOrPostCallback
        Private DeleteParticipantForBatchOperationCompleted As System.Threading.SendOrPostCallback
        Private UnlockBatchOperationCompleted As System.Threading.SendOrPostCallback
        Private DeleteBatchMemberImageOperationCompleted As System.Threading.SendOrPostCallback
        Private LockHouseholdsForBatchOperationCompleted As System.Threading.SendOrPostCallback
        ''' <summary>
        ''' Private like the rest, so code outside the class cannot replace the callback an
        ''' operation reports through.
        ''' </summary>
        Private EBTResetPinOperationCompleted As System.Threading.SendOrPostCallback
        Private GetClinicCaseLoadOperationCompleted As System.Threading.SendOrPostCallback
        Private SaveClinicCaseLoadOperationCompleted As System.Threading.SendOrPostCallback
        Private GetCheckPickupListItemsOperationCompleted As System.Threading.SendOrPostCallback
        Private GetPendingTerminationNoticeListItemsOperationCompleted As System.Threading.SendOrPostCallback
        Private GetHouseholdAddressLabelsOperationCompleted As System.Threading.SendOrPostCallback
        Private GetNonParticipationRemainderNoticeListItemsOperationCompleted As System.Threading.SendOrPostCallback
        Private GetPendingCertificationListItemsOperationCompleted As System.Threading.SendOrPostCallback
        Private GetCertificationIneligibiliyNoticesOperationCompleted As System.Threading.SendOrPostCallback
        Private SaveHealthFacilityOperationCompleted As System.Threading.SendOrPostCallback
        Private SaveIncomeEligibilityAmountOperationCompleted As System.Threading.SendOrPostCallback
        Private SaveMedicalHomeOperationCompleted As System.Threading.SendOrPostCallback
        Private SaveStateUseCaptionOperationCompleted As System.Threading.SendOrPostCallback
        Private DeleteHealthFacilityOperationCompleted As System.Threading.SendOrPostCallback
        Private DeleteIncomeEligibilityAmountOperationCompleted As System.Threading.SendOrPostCallback
        Private DeleteMedicalHomeOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Binding every callback here, rather than on first use, means each one is ready before
        ''' any asynchronous call starts. A new operation needs a field, a line here and a handler,
        ''' or its handler is never reached.
        ''' </summary>
        Public Sub New()
            ' The base SoapHttpClientProtocol constructor runs first, so the protocol's defaults
            ' are in place before the delegates are bound.
            MyBase.New()
            ' AddressOf Me.… makes a delegate tied to this client instance, so completions raise
            ' this client's events and no other's.
            Me.GetDuplicateParticipantOperationCompleted = AddressOf Me.OnGetDuplicateParticipantOperationCompleted
            Me.SaveDuplicateParticipantOperationCompleted = AddressOf Me.OnSaveDuplicateParticipantOperationCompleted
            Me.GetDuplicateParticipantsByStateWicIDOperationCompleted = AddressOf Me.OnGetDuplicateParticipantsByStateWicIDOperationCompleted
            Me.GetNutritionAssessmentMismatchesCertificationOperationCompleted = AddressOf Me.OnGetNutritionAssessmentMismatchesCertificationOperationCompleted
            Me.GetAllWaitingListProfilesOperationCompleted = AddressOf Me.OnGetAllWaitingListProfilesOperationCompleted
            Me.GetPriorityWICStatusReferencesOperationCompleted = AddressOf Me.OnGetPriorityWICStatusReferencesOperationCompleted
            Me.UpdateWLEligibilityProfileOperationCompleted = AddressOf Me.OnUpdateWLEligibilityProfileOperationCompleted
            Me.SurveyItemIsInUseOperationCompleted = AddressOf Me.OnSurveyItemIsInUseOperationCompleted
            Me.UpdateRiskFactorCategoriesOperationCompleted = AddressOf Me.OnUpdateRiskFactorCategoriesOperationCompleted
            Me.IsEBTHouseholdAccountStatusActiveOperationCompleted = AddressOf Me.OnIsEBTHouseholdAccountStatusActiveOperationCompleted
            Me.SetEBTHouseholdAccountStatusActiveOperationCompleted = AddressOf Me.OnSetEBTHouseholdAccountStatusActiveOperationCompleted
            Me.GetParticipantsForBatchPreprocessOperationCompleted = AddressOf Me.OnGetParticipantsForBatchPreprocessOperationCompleted
            Me.GetParticipantsForBatchOperationCompleted = AddressOf Me.OnGetParticipantsForBatchOperationCompleted
            Me.GetMailCitiesByLocationOperationCompleted = AddressOf Me.OnGetMailCitiesByLocationOperationCompleted
            Me.SetParticipantsToBatchOperationCompleted = AddressOf Me.OnSetParticipantsToBatchOperationCompleted
            Me.UpdateParticipantForBatchOperationCompleted = AddressOf Me.OnUpdateParticipantForBatchOperationCompleted
            Me.DeleteParticipantForBatchOperationCompleted = AddressOf Me.OnDeleteParticipantForBatchOperationCompleted
            Me.UnlockBatchOperationCompleted = AddressOf Me.OnUnlockBatchOperationCompleted
            Me.DeleteBatchMemberImageOperationCompleted = AddressOf Me.OnDeleteBatchMemberImageOperationCompleted
            Me.LockHouseholdsForBatchOperationCompleted = AddressOf Me.OnLockHouseholdsForBatchOperationCompleted
            Me.EBTResetPinOperationCompleted = AddressOf Me.OnEBTResetPinOperationCompleted
            Me.GetClinicCaseLoadOperationCompleted = AddressOf Me.OnGetClinicCaseLoadOperationCompleted
            Me.SaveClinicCaseLoadOperationCompleted = AddressOf Me.OnSaveClinicCaseLoadOperationCompleted
            Me.GetCheckPickupListItemsOperationCompleted = AddressOf Me.OnGetCheckPickupListItemsOperationCompleted
            Me.GetPendingTerminationNoticeListItemsOperationCompleted = AddressOf Me.OnGetPendingTerminationNoticeListItemsOperationCompleted
            Me.GetHouseholdAddressLabelsOperationCompleted = AddressOf Me.OnGetHouseholdAddressLabelsOperationCompleted
            Me.GetNonParticipationRemainderNoticeListItemsOperationCompleted = AddressOf Me.OnGetNonParticipationRemainderNoticeListItemsOperationCompleted
            Me.GetPendingCertificationListItemsOperationCompleted = AddressOf Me.OnGetPendingCertificationListItemsOperationCompleted
            Me.GetCertificationIneligibiliyNoticesOperationCompleted = AddressOf Me.OnGetCertificationIneligibiliyNoticesOperationCompleted
            Me.SaveHealthFacilityOperationCompleted = AddressOf Me.OnSaveHealthFacilityOperationCompleted
            Me.SaveIncomeEligibilityAmountOperationCompleted = AddressOf Me.OnSaveIncomeEligibilityAmountOperationCompleted
            Me.SaveMedicalHomeOperationCompleted = AddressOf Me.OnSaveMedicalHomeOperationCompleted
            Me.SaveStateUseCaptionOperationCompleted = AddressOf Me.OnSaveStateUseCaptionOperationCompleted
            Me.DeleteHealthFacilityOperationCompleted = AddressOf Me.OnDeleteHealthFacilityOperationCompleted
            Me.DeleteIncomeEligibilityAmountOperationCompleted = AddressOf Me.OnDeleteIncomeEligibilityAmountOperationCompleted
            Me.DeleteMedicalHomeOperationCompleted = AddressOf Me.OnDeleteMedicalHomeOperationCompleted
        End Sub

        ''' <summary>
        ''' Receives the base class's completion arguments once a GetDuplicateParticipant request
        ''' finishes. Nothing is thrown here for a failed call; the failure travels in Error.
        ''' </summary>
        Private Sub OnGetDuplicateParticipantOperationCompleted(ByVal arg As Object)
            ' When the backing delegate is Nothing nobody is listening, and the cast and the new
            ' arguments object are both skipped. RaiseEvent alone would check for Nothing but
            ' would still build the arguments.
            If (Not (Me.GetDuplicateParticipantCompletedEvent) Is Nothing) Then
                ' The base class always posts an InvokeCompletedEventArgs here, so the cast holds;
                ' any other object would throw InvalidCastException.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Me is the sender, so a handler shared by several Participant clients can tell
                ' which one finished.
                RaiseEvent GetDuplicateParticipantCompleted(Me, New GetDuplicateParticipantCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Same dispatch for SaveDuplicateParticipant. Results is the array the reply was read
        ''' into, and its first element is the web method's return value.
        ''' </summary>
        Private Sub OnSaveDuplicateParticipantOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveDuplicateParticipantCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveDuplicateParticipantCompleted(Me, New SaveDuplicateParticipantCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' For GetDuplicateParticipantsByStateWicID. UserState is the object the caller gave when
        ''' starting the call, returned untouched so overlapping requests can be matched to their
        ''' replies.
        ''' </summary>
        Private Sub OnGetDuplicateParticipantsByStateWicIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDuplicateParticipantsByStateWicIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDuplicateParticipantsByStateWicIDCompleted(Me, New GetDuplicateParticipantsByStateWicIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' For GetNutritionAssessmentMismatchesCertification. The handler runs on the
        ''' synchronization context captured when the call started, so a call begun on a form's UI
        ''' thread raises its event there.
        ''' </summary>
        Private Sub OnGetNutritionAssessmentMismatchesCertificationOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetNutritionAssessmentMismatchesCertificationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetNutritionAssessmentMismatchesCertificationCompleted(Me, New GetNutritionAssessmentMismatchesCertificationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' For GetAllWaitingListProfiles. Cancelled is True when the caller stopped the request
        ''' with CancelAsync and the same user state, and then the results should not be read.
        ''' </summary>
        Private Sub OnGetAllWaitingListProfilesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllWaitingListProfilesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAllWaitingListProfilesCompleted(Me, New GetAllWaitingListProfilesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' For GetPriorityWICStatusReferences. Error holds the exception from a SOAP fault or a
        ''' transport failure, and is Nothing on success.
        ''' </summary>
        Private Sub OnGetPriorityWICStatusReferencesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPriorityWICStatusReferencesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPriorityWICStatusReferencesCompleted(Me, New GetPriorityWICStatusReferencesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' For UpdateWLEligibilityProfile. With several handlers attached, they run one after
        ''' another in the order they were added, on this same thread.
        ''' </summary>
        Private Sub OnUpdateWLEligibilityProfileOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateWLEligibilityProfileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateWLEligibilityProfileCompleted(Me, New UpdateWLEligibilityProfileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' For SurveyItemIsInUse. An exception thrown by a handler leaves this method and reaches
        ''' the context that posted the callback, such as the form's message loop.
        ''' </summary>
        Private Sub OnSurveyItemIsInUseOperationCompleted(ByVal arg As Object)
            If (Not (Me.SurveyItemIsInUseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SurveyItemIsInUseCompleted(Me, New SurveyItemIsInUseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' For UpdateRiskFactorCategories. A fresh arguments object is built for each completion,
        ''' so one call's arguments are never reused for another.
        ''' </summary>
        Private Sub OnUpdateRiskFactorCategoriesOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateRiskFactorCategoriesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateRiskFactorCategoriesCompleted(Me, New UpdateRiskFactorCategoriesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' For IsEBTHouseholdAccountStatusActive. The four values are passed positionally, so the
        ''' arguments class's constructor must take results, error, cancelled and user state in that
        ''' order.
        ''' </summary>
        Private Sub OnIsEBTHouseholdAccountStatusActiveOperationCompleted(ByVal arg As Object)
            If (Not (Me.IsEBTHouseholdAccountStatusActiveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent IsEBTHouseholdAccountStatusActiveCompleted(Me, New IsEBTHouseholdAccountStatusActiveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' For SetEBTHouseholdAccountStatusActive. The backing delegate is read when the reply
        ''' arrives, so a handler attached after the call started but before it ended still receives
        ''' it.
        ''' </summary>
        Private Sub OnSetEBTHouseholdAccountStatusActiveOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetEBTHouseholdAccountStatusActiveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SetEBTHouseholdAccountStatusActiveCompleted(Me, New SetEBTHouseholdAccountStatusActiveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' For GetParticipantsForBatchPreprocess, which has its own callback and event apart from
        ''' GetParticipantsForBatch below, so a listener on one never sees the other's replies.
        ''' </summary>
        Private Sub OnGetParticipantsForBatchPreprocessOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetParticipantsForBatchPreprocessCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetParticipantsForBatchPreprocessCompleted(Me, New GetParticipantsForBatchPreprocessCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' For GetParticipantsForBatch. A reply that arrives while no handler is attached is lost
        ''' for good; attaching a handler later does not replay it.
        ''' </summary>
        Private Sub OnGetParticipantsForBatchOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetParticipantsForBatchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetParticipantsForBatchCompleted(Me, New GetParticipantsForBatchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' For GetMailCitiesByLocation. Results holds the return value first, followed by any out
        ''' or ByRef values the web method sends back.
        ''' </summary>
        Private Sub OnGetMailCitiesByLocationOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMailCitiesByLocationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMailCitiesByLocationCompleted(Me, New GetMailCitiesByLocationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' For SetParticipantsToBatch. The event is raised at most once per finished call, and not
        ''' at all when nothing is listening.
        ''' </summary>
        Private Sub OnSetParticipantsToBatchOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetParticipantsToBatchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SetParticipantsToBatchCompleted(Me, New SetParticipantsToBatchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' For UpdateParticipantForBatch. The cast is to the shared base-class type;
        ''' UpdateParticipantForBatchCompletedEventArgs is only built here from its four parts.
        ''' </summary>
        Private Sub OnUpdateParticipantForBatchOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateParticipantForBatchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateParticipantForBatchCompleted(Me, New UpdateParticipantForBatchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' For DeleteParticipantForBatch. A handler that removes itself during the event does not
        ''' stop the handlers already captured for this raise.
        ''' </summary>
        Private Sub OnDeleteParticipantForBatchOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteParticipantForBatchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteParticipantForBatchCompleted(Me, New DeleteParticipantForBatchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' For UnlockBatch. Each handler reads only its own backing delegate, so binding this
        ''' callback to another handler would raise the wrong event for UnlockBatch replies.
        ''' </summary>
        Private Sub OnUnlockBatchOperationCompleted(ByVal arg As Object)
            If (Not (Me.UnlockBatchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UnlockBatchCompleted(Me, New UnlockBatchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' For DeleteBatchMemberImage. A handler should read Error and Cancelled first, because
        ''' only when both show success do the results come from a completed web method.
        ''' </summary>
        Private Sub OnDeleteBatchMemberImageOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteBatchMemberImageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteBatchMemberImageCompleted(Me, New DeleteBatchMemberImageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' For LockHouseholdsForBatch. This code never looks at the reply, so whatever the returned
        ''' value means is left to the handlers.
        ''' </summary>
        Private Sub OnLockHouseholdsForBatchOperationCompleted(ByVal arg As Object)
            If (Not (Me.LockHouseholdsForBatchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LockHouseholdsForBatchCompleted(Me, New LockHouseholdsForBatchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' For EBTResetPin. Nothing is retried here: a failed request is reported once through
        ''' Error, and the caller must start it again.
        ''' </summary>
        Private Sub OnEBTResetPinOperationCompleted(ByVal arg As Object)
            If (Not (Me.EBTResetPinCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent EBTResetPinCompleted(Me, New EBTResetPinCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' For GetClinicCaseLoad. The matching save below has its own callback and event, so a
        ''' handler for the read is never called for a save.
        ''' </summary>
        Private Sub OnGetClinicCaseLoadOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetClinicCaseLoadCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetClinicCaseLoadCompleted(Me, New GetClinicCaseLoadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' For SaveClinicCaseLoad. The field that points here is private and set only in the
        ''' constructor, so callers cannot swap the callback.
        ''' </summary>
        Private Sub OnSaveClinicCaseLoadOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveClinicCaseLoadCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveClinicCaseLoadCompleted(Me, New SaveClinicCaseLoadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' For GetCheckPickupListItems. With no listener the posted completion argument is just
        ''' discarded after this method returns.
        ''' </summary>
        Private Sub OnGetCheckPickupListItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCheckPickupListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCheckPickupListItemsCompleted(Me, New GetCheckPickupListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' For GetPendingTerminationNoticeListItems. UserState is Nothing when the call was started
        ''' without one, and it is passed on as Nothing.
        ''' </summary>
        Private Sub OnGetPendingTerminationNoticeListItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPendingTerminationNoticeListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPendingTerminationNoticeListItemsCompleted(Me, New GetPendingTerminationNoticeListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' For GetHouseholdAddressLabels. The base class has already read the whole reply before
        ''' posting this callback, so handlers get the complete result in one event.
        ''' </summary>
        Private Sub OnGetHouseholdAddressLabelsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetHouseholdAddressLabelsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetHouseholdAddressLabelsCompleted(Me, New GetHouseholdAddressLabelsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' For GetNonParticipationRemainderNoticeListItems. A rename must change the field, the
        ''' constructor line, this handler and the event together, since they are tied by name.
        ''' </summary>
        Private Sub OnGetNonParticipationRemainderNoticeListItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetNonParticipationRemainderNoticeListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetNonParticipationRemainderNoticeListItemsCompleted(Me, New GetNonParticipationRemainderNoticeListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' For GetPendingCertificationListItems. A long-running handler blocks the context it runs
        ''' on, such as the UI thread, until it returns.
        ''' </summary>
        Private Sub OnGetPendingCertificationListItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPendingCertificationListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPendingCertificationListItemsCompleted(Me, New GetPendingCertificationListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' For GetCertificationIneligibiliyNotices. This code never reads the reply's content, so a
        ''' change to the web method's return type only concerns the arguments class and the
        ''' handlers.
        ''' </summary>
        Private Sub OnGetCertificationIneligibiliyNoticesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCertificationIneligibiliyNoticesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCertificationIneligibiliyNoticesCompleted(Me, New GetCertificationIneligibiliyNoticesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' For SaveHealthFacility. A save the service rejects with a SOAP fault arrives with Error
        ''' set, not as an exception thrown here.
        ''' </summary>
        Private Sub OnSaveHealthFacilityOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveHealthFacilityCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveHealthFacilityCompleted(Me, New SaveHealthFacilityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' For SaveIncomeEligibilityAmount. Completions follow the order in which replies arrive,
        ''' not the order in which calls started, so two saves can finish either way round.
        ''' </summary>
        Private Sub OnSaveIncomeEligibilityAmountOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveIncomeEligibilityAmountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveIncomeEligibilityAmountCompleted(Me, New SaveIncomeEligibilityAmountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' For SaveMedicalHome. A handler can start another asynchronous call from here, because
        ''' all the callbacks were bound at construction.
        ''' </summary>
        Private Sub OnSaveMedicalHomeOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveMedicalHomeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveMedicalHomeCompleted(Me, New SaveMedicalHomeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' For SaveStateUseCaption. Like every handler here, it takes Object because that is the
        ''' signature SendOrPostCallback requires.
        ''' </summary>
        Private Sub OnSaveStateUseCaptionOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveStateUseCaptionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveStateUseCaptionCompleted(Me, New SaveStateUseCaptionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' For DeleteHealthFacility. Its paired save has a separate event, so a handler for the
        ''' delete does not run for the save.
        ''' </summary>
        Private Sub OnDeleteHealthFacilityOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteHealthFacilityCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteHealthFacilityCompleted(Me, New DeleteHealthFacilityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' For DeleteIncomeEligibilityAmount. Cancelled and Error are set by the base class and
        ''' passed on unchanged.
        ''' </summary>
        Private Sub OnDeleteIncomeEligibilityAmountOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteIncomeEligibilityAmountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteIncomeEligibilityAmountCompleted(Me, New DeleteIncomeEligibilityAmountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' For DeleteMedicalHome, the last of the thirty-six. Each operation has a field, a
        ''' constructor line and a handler here, and all three must be kept in step when one is
        ''' added or removed.
        ''' </summary>
        Private Sub OnDeleteMedicalHomeOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteMedicalHomeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteMedicalHomeCompleted(Me, New DeleteMedicalHomeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

    End Class

End Namespace
