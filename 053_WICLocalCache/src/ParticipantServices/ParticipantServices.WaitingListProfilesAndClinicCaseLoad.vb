' Sends SOAP requests for several ParticipantServices web operations and returns each server reply
' to the caller as a string, a DataSet or an object. Most operations offer three call styles that
' share one request shape. One is a blocking method on Invoke. Another is a Begin/End pair on
' BeginInvoke and EndInvoke. The third is an Async method on InvokeAsync that reports through a
' Completed event. For the event style, each operation stores its completion callback in a field
' the first time it is needed. InvokeAsync calls that callback when the reply arrives, and the
' callback wraps the outcome in that operation's event args and raises its event. Arguments travel
' as an object array whose order must match the web method's parameters, and the first element of
' the returned array is the reply value.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ParticipantServices

    Partial Public Class ParticipantServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol


        '''<remarks/>
        Public Overloads Sub GetBreastfeedingInitiationReportDataAsync(ByVal pStartDate As Date, ByVal pEndDate As Date, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pSelectionCriteria As Integer, ByVal pReportBy As String, ByVal pIsSummary As Boolean, ByVal pExcelOutput As Boolean)
            ' Passes Nothing as the user state, so the Completed event reports UserState as
            ' Nothing and cannot, by state alone, tell this call apart from another one of the
            ' same operation.
            Me.GetBreastfeedingInitiationReportDataAsync(pStartDate, pEndDate, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pSelectionCriteria, pReportBy, pIsSummary, pExcelOutput, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GetBreastfeedingInitiationReportDataAsync(ByVal pStartDate As Date, ByVal pEndDate As Date, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pSelectionCriteria As Integer, ByVal pReportBy As String, ByVal pIsSummary As Boolean, ByVal pExcelOutput As Boolean, ByVal userState As Object)
            ' The callback delegate is created on the first async call only and then reused. Later
            ' calls find the field already set, so every event-style call of this operation ends
            ' in the same handler.
            If (Me.GetBreastfeedingInitiationReportDataOperationCompleted Is Nothing) Then
                Me.GetBreastfeedingInitiationReportDataOperationCompleted = AddressOf Me.OnGetBreastfeedingInitiationReportDataOperationCompleted
            End If
            ' The nine values are matched to the web method's parameters by position, with
            ' pStartDate first and pExcelOutput last. Reordering them would send values under the
            ' wrong element names without any compile error. The method returns at once, and the
            ' reply comes back later through the delegate.
            Me.InvokeAsync("GetBreastfeedingInitiationReportData", New Object() {pStartDate, pEndDate, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pSelectionCriteria, pReportBy, pIsSummary, pExcelOutput}, Me.GetBreastfeedingInitiationReportDataOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' The base class calls this when the request finishes, whether it succeeded, failed or was
        ''' cancelled. arg is the InvokeCompletedEventArgs that InvokeAsync built, typed as Object
        ''' because the delegate takes a plain Object.
        ''' </summary>
        Private Sub OnGetBreastfeedingInitiationReportDataOperationCompleted(ByVal arg As Object)
            ' Checks the event's hidden backing field so that no event args are built when nobody
            ' has subscribed.
            If (Not (Me.GetBreastfeedingInitiationReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState are forwarded unchanged. A handler must look at
                ' Error and Cancelled before trusting the result, because a faulted or cancelled
                ' call carries no usable reply.
                RaiseEvent GetBreastfeedingInitiationReportDataCompleted(Me, New GetBreastfeedingInitiationReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub


        '''<remarks/>
        <CompressionSoapExtensionAttribute()> _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetNutritionAssessmentMismatchesCerti" & _
            "fication", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetNutritionAssessmentMismatchesCertification(ByVal pStateWicID As String, ByVal pCertStartDate As Date, ByVal pWicStatus As String, ByVal pAgeCategoryID As String, ByVal pAmountBreastfeeding As String, ByVal pAmountBreastfeeding2 As String) As String
            ' Invoke blocks the calling thread for the whole round trip and throws a SoapException
            ' when the server answers with a fault. A call from a UI thread therefore freezes that
            ' thread until the reply or the timeout.
            Dim results() As Object = Me.Invoke("GetNutritionAssessmentMismatchesCertification", New Object() {pStateWicID, pCertStartDate, pWicStatus, pAgeCategoryID, pAmountBreastfeeding, pAmountBreastfeeding2})
            ' results(0) is the web method's return value. A reply with no value comes back as
            ' Nothing here, not as an empty string.
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginGetNutritionAssessmentMismatchesCertification(ByVal pStateWicID As String, ByVal pCertStartDate As Date, ByVal pWicStatus As String, ByVal pAgeCategoryID As String, ByVal pAmountBreastfeeding As String, ByVal pAmountBreastfeeding2 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking. The callback may run on a thread other
            ' than the caller's, and asyncState comes back as IAsyncResult.AsyncState. The
            ' returned IAsyncResult must later be passed to
            ' EndGetNutritionAssessmentMismatchesCertification to collect the reply.
            Return Me.BeginInvoke("GetNutritionAssessmentMismatchesCertification", New Object() {pStateWicID, pCertStartDate, pWicStatus, pAgeCategoryID, pAmountBreastfeeding, pAmountBreastfeeding2}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndGetNutritionAssessmentMismatchesCertification(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the request is still running and rethrows any fault or transport
            ' error here rather than in the Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Uses the same cast as the blocking method, so both styles yield the same string for
            ' the same reply.
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub GetNutritionAssessmentMismatchesCertificationAsync(ByVal pStateWicID As String, ByVal pCertStartDate As Date, ByVal pWicStatus As String, ByVal pAgeCategoryID As String, ByVal pAmountBreastfeeding As String, ByVal pAmountBreastfeeding2 As String)
            ' Same as the full overload with no user state. The outcome arrives only through
            ' GetNutritionAssessmentMismatchesCertificationCompleted.
            Me.GetNutritionAssessmentMismatchesCertificationAsync(pStateWicID, pCertStartDate, pWicStatus, pAgeCategoryID, pAmountBreastfeeding, pAmountBreastfeeding2, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GetNutritionAssessmentMismatchesCertificationAsync(ByVal pStateWicID As String, ByVal pCertStartDate As Date, ByVal pWicStatus As String, ByVal pAgeCategoryID As String, ByVal pAmountBreastfeeding As String, ByVal pAmountBreastfeeding2 As String, ByVal userState As Object)
            ' The handler is created once, so the delegate field stays the same across repeated
            ' calls.
            If (Me.GetNutritionAssessmentMismatchesCertificationOperationCompleted Is Nothing) Then
                Me.GetNutritionAssessmentMismatchesCertificationOperationCompleted = AddressOf Me.OnGetNutritionAssessmentMismatchesCertificationOperationCompleted
            End If
            ' pAmountBreastfeeding and pAmountBreastfeeding2 are both strings in adjacent slots.
            ' Swapping them would compile and silently send each value under the other's name.
            Me.InvokeAsync("GetNutritionAssessmentMismatchesCertification", New Object() {pStateWicID, pCertStartDate, pWicStatus, pAgeCategoryID, pAmountBreastfeeding, pAmountBreastfeeding2}, Me.GetNutritionAssessmentMismatchesCertificationOperationCompleted, userState)
        End Sub

        Private Sub OnGetNutritionAssessmentMismatchesCertificationOperationCompleted(ByVal arg As Object)
            ' If nobody has subscribed, the reply, including any error, is dropped without notice.
            If (Not (Me.GetNutritionAssessmentMismatchesCertificationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event args receive the raw result array, and the reply string sits at index
                ' 0, as in the synchronous method.
                RaiseEvent GetNutritionAssessmentMismatchesCertificationCompleted(Me, New GetNutritionAssessmentMismatchesCertificationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <CompressionSoapExtensionAttribute()> _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetAllWaitingListProfiles", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetAllWaitingListProfiles() As String
            ' New Object(-1) {} has an upper bound of -1 and so holds zero elements, which matches
            ' a web method without parameters.
            Dim results() As Object = Me.Invoke("GetAllWaitingListProfiles", New Object(-1) {})
            ' Returns whatever string the server sent, or Nothing if the reply had no value.
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginGetAllWaitingListProfiles(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same empty argument array as the blocking call. Only callback and
            ' asyncState distinguish Begin calls from one another.
            Return Me.BeginInvoke("GetAllWaitingListProfiles", New Object(-1) {}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndGetAllWaitingListProfiles(ByVal asyncResult As System.IAsyncResult) As String
            ' Must receive the IAsyncResult returned by BeginGetAllWaitingListProfiles. Any server
            ' fault surfaces here as an exception.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub GetAllWaitingListProfilesAsync()
            ' Event-style call without user state. The result is delivered only through
            ' GetAllWaitingListProfilesCompleted.
            Me.GetAllWaitingListProfilesAsync(Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GetAllWaitingListProfilesAsync(ByVal userState As Object)
            ' Lazy set-up of the completion delegate, shared by every later
            ' GetAllWaitingListProfilesAsync call.
            If (Me.GetAllWaitingListProfilesOperationCompleted Is Nothing) Then
                Me.GetAllWaitingListProfilesOperationCompleted = AddressOf Me.OnGetAllWaitingListProfilesOperationCompleted
            End If
            ' userState is returned in the event args, and the same object can be given to
            ' CancelAsync to cancel this call.
            Me.InvokeAsync("GetAllWaitingListProfiles", New Object(-1) {}, Me.GetAllWaitingListProfilesOperationCompleted, userState)
        End Sub

        Private Sub OnGetAllWaitingListProfilesOperationCompleted(ByVal arg As Object)
            ' Skips building event args when no handler is attached.
            If (Not (Me.GetAllWaitingListProfilesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied from the base class's
                ' completion data into the operation-specific args.
                RaiseEvent GetAllWaitingListProfilesCompleted(Me, New GetAllWaitingListProfilesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetPriorityWICStatusReferences", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtensionAttribute()> _
        Public Function GetPriorityWICStatusReferences(ByVal WLEligibilityProfileID As Integer) As System.Data.DataSet
            ' WLEligibilityProfileID is boxed as an Integer in a one-element array. The reply is
            ' read back into a DataSet, so the tables and columns a caller can use depend on what
            ' the server returns.
            Dim results() As Object = Me.Invoke("GetPriorityWICStatusReferences", New Object() {WLEligibilityProfileID})
            ' If the reply element is empty, this cast yields Nothing, so callers should test for
            ' Nothing before reading Tables.
            Return CType(results(0), System.Data.DataSet)
        End Function

        '''<remarks/>
        Public Function BeginGetPriorityWICStatusReferences(ByVal WLEligibilityProfileID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same single-integer argument as the blocking call, while callback and
            ' asyncState stay on the client.
            Return Me.BeginInvoke("GetPriorityWICStatusReferences", New Object() {WLEligibilityProfileID}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndGetPriorityWICStatusReferences(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Returns the DataSet the server sent, and throws here if the request failed.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), System.Data.DataSet)
        End Function

        '''<remarks/>
        Public Overloads Sub GetPriorityWICStatusReferencesAsync(ByVal WLEligibilityProfileID As Integer)
            ' Event-style call with no user state, so concurrent lookups for different profile IDs
            ' cannot be told apart in the handler by state.
            Me.GetPriorityWICStatusReferencesAsync(WLEligibilityProfileID, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GetPriorityWICStatusReferencesAsync(ByVal WLEligibilityProfileID As Integer, ByVal userState As Object)
            ' Creates the completion delegate once, so later calls reuse the same handler.
            If (Me.GetPriorityWICStatusReferencesOperationCompleted Is Nothing) Then
                Me.GetPriorityWICStatusReferencesOperationCompleted = AddressOf Me.OnGetPriorityWICStatusReferencesOperationCompleted
            End If
            ' Passing the profile ID or another distinct object as userState lets the handler
            ' match each reply to its request.
            Me.InvokeAsync("GetPriorityWICStatusReferences", New Object() {WLEligibilityProfileID}, Me.GetPriorityWICStatusReferencesOperationCompleted, userState)
        End Sub

        Private Sub OnGetPriorityWICStatusReferencesOperationCompleted(ByVal arg As Object)
            ' Without a subscriber the returned DataSet is discarded.
            If (Not (Me.GetPriorityWICStatusReferencesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The DataSet stays inside the result array, and the args object is responsible
                ' for handing it out.
                RaiseEvent GetPriorityWICStatusReferencesCompleted(Me, New GetPriorityWICStatusReferencesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <CompressionSoapExtensionAttribute()> _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/UpdateWLEligibilityProfile", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function UpdateWLEligibilityProfile(ByVal xmlWaitingListEligibilityProfile As String, ByVal WaitingListEligibilityProfileCriteria As System.Data.DataTable, ByVal UserID As String) As String
            ' Sends two strings and a DataTable. The DataTable is written into the request body by
            ' the XML serializer, so a large criteria table increases the request size. Argument
            ' order must stay xml, table, then user ID.
            Dim results() As Object = Me.Invoke("UpdateWLEligibilityProfile", New Object() {xmlWaitingListEligibilityProfile, WaitingListEligibilityProfileCriteria, UserID})
            ' The string reply is returned as is, and no success or failure flag is read from it
            ' here.
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginUpdateWLEligibilityProfile(ByVal xmlWaitingListEligibilityProfile As String, ByVal WaitingListEligibilityProfileCriteria As System.Data.DataTable, ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same three arguments as the blocking call. The DataTable is only serialized when the
            ' request is actually sent.
            Return Me.BeginInvoke("UpdateWLEligibilityProfile", New Object() {xmlWaitingListEligibilityProfile, WaitingListEligibilityProfileCriteria, UserID}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndUpdateWLEligibilityProfile(ByVal asyncResult As System.IAsyncResult) As String
            ' Collects the string reply, and rethrows any fault raised during the update.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub UpdateWLEligibilityProfileAsync(ByVal xmlWaitingListEligibilityProfile As String, ByVal WaitingListEligibilityProfileCriteria As System.Data.DataTable, ByVal UserID As String)
            ' Event-style update without user state. Completion is signalled only through
            ' UpdateWLEligibilityProfileCompleted.
            Me.UpdateWLEligibilityProfileAsync(xmlWaitingListEligibilityProfile, WaitingListEligibilityProfileCriteria, UserID, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub UpdateWLEligibilityProfileAsync(ByVal xmlWaitingListEligibilityProfile As String, ByVal WaitingListEligibilityProfileCriteria As System.Data.DataTable, ByVal UserID As String, ByVal userState As Object)
            ' The completion delegate is created only once and then shared.
            If (Me.UpdateWLEligibilityProfileOperationCompleted Is Nothing) Then
                Me.UpdateWLEligibilityProfileOperationCompleted = AddressOf Me.OnUpdateWLEligibilityProfileOperationCompleted
            End If
            ' The call returns before the server runs the update. Changing
            ' WaitingListEligibilityProfileCriteria right after this call may race with its
            ' serialization, so the table should be left untouched until completion.
            Me.InvokeAsync("UpdateWLEligibilityProfile", New Object() {xmlWaitingListEligibilityProfile, WaitingListEligibilityProfileCriteria, UserID}, Me.UpdateWLEligibilityProfileOperationCompleted, userState)
        End Sub

        Private Sub OnUpdateWLEligibilityProfileOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, a failed update goes unreported.
            If (Not (Me.UpdateWLEligibilityProfileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A handler must check Error, because a server fault does not throw on the event
                ' path.
                RaiseEvent UpdateWLEligibilityProfileCompleted(Me, New UpdateWLEligibilityProfileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SurveyItemIsInUse", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtensionAttribute()> _
        Public Function SurveyItemIsInUse(ByVal pStateUseCodeID As String, ByVal pStateUseCaptionID As String, ByVal pLocalUseCodeID As String, ByVal pLocalUseCaptionID As String) As String
            ' The four identifiers are sent as strings in state-code, state-caption, local-code,
            ' local-caption order. The answer also comes back as a string rather than a Boolean.
            Dim results() As Object = Me.Invoke("SurveyItemIsInUse", New Object() {pStateUseCodeID, pStateUseCaptionID, pLocalUseCodeID, pLocalUseCaptionID})
            ' Callers must interpret the returned string themselves, since no conversion to a
            ' Boolean happens here.
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginSurveyItemIsInUse(ByVal pStateUseCodeID As String, ByVal pStateUseCaptionID As String, ByVal pLocalUseCodeID As String, ByVal pLocalUseCaptionID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same four arguments, in the same order, without blocking.
            Return Me.BeginInvoke("SurveyItemIsInUse", New Object() {pStateUseCodeID, pStateUseCaptionID, pLocalUseCodeID, pLocalUseCaptionID}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndSurveyItemIsInUse(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for and returns the string reply, and throws if the request failed.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub SurveyItemIsInUseAsync(ByVal pStateUseCodeID As String, ByVal pStateUseCaptionID As String, ByVal pLocalUseCodeID As String, ByVal pLocalUseCaptionID As String)
            ' Convenience overload that sends Nothing as user state.
            Me.SurveyItemIsInUseAsync(pStateUseCodeID, pStateUseCaptionID, pLocalUseCodeID, pLocalUseCaptionID, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub SurveyItemIsInUseAsync(ByVal pStateUseCodeID As String, ByVal pStateUseCaptionID As String, ByVal pLocalUseCodeID As String, ByVal pLocalUseCaptionID As String, ByVal userState As Object)
            ' The delegate is created once and reused for later SurveyItemIsInUseAsync calls.
            If (Me.SurveyItemIsInUseOperationCompleted Is Nothing) Then
                Me.SurveyItemIsInUseOperationCompleted = AddressOf Me.OnSurveyItemIsInUseOperationCompleted
            End If
            ' Returns at once, and the answer arrives through SurveyItemIsInUseCompleted.
            Me.InvokeAsync("SurveyItemIsInUse", New Object() {pStateUseCodeID, pStateUseCaptionID, pLocalUseCodeID, pLocalUseCaptionID}, Me.SurveyItemIsInUseOperationCompleted, userState)
        End Sub

        Private Sub OnSurveyItemIsInUseOperationCompleted(ByVal arg As Object)
            ' Skips creating event args when no handler is attached.
            If (Not (Me.SurveyItemIsInUseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the completion data into the operation's own event args type.
                RaiseEvent SurveyItemIsInUseCompleted(Me, New SurveyItemIsInUseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <CompressionSoapExtensionAttribute()> _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/UpdateRiskFactorCategories", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function UpdateRiskFactorCategories(ByVal pCertificationId As Integer, ByVal pWicStatus As String, ByVal pAgeCategory As String, ByVal pAmountBreastfeeding1 As String, ByVal pAmountBreastfeeding2 As String) As String
            ' pCertificationId goes first as an Integer, followed by four strings. The two
            ' breastfeeding amounts are adjacent and both strings, so their order is not checked
            ' by the compiler.
            Dim results() As Object = Me.Invoke("UpdateRiskFactorCategories", New Object() {pCertificationId, pWicStatus, pAgeCategory, pAmountBreastfeeding1, pAmountBreastfeeding2})
            ' Returns the server's string reply, or Nothing if the reply had no value.
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginUpdateRiskFactorCategories(ByVal pCertificationId As Integer, ByVal pWicStatus As String, ByVal pAgeCategory As String, ByVal pAmountBreastfeeding1 As String, ByVal pAmountBreastfeeding2 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same five-argument request, non-blocking. asyncState is returned only on the client
            ' side.
            Return Me.BeginInvoke("UpdateRiskFactorCategories", New Object() {pCertificationId, pWicStatus, pAgeCategory, pAmountBreastfeeding1, pAmountBreastfeeding2}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndUpdateRiskFactorCategories(ByVal asyncResult As System.IAsyncResult) As String
            ' Any fault from the category update is rethrown at this point.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub UpdateRiskFactorCategoriesAsync(ByVal pCertificationId As Integer, ByVal pWicStatus As String, ByVal pAgeCategory As String, ByVal pAmountBreastfeeding1 As String, ByVal pAmountBreastfeeding2 As String)
            ' Forwards all five values with a Nothing user state.
            Me.UpdateRiskFactorCategoriesAsync(pCertificationId, pWicStatus, pAgeCategory, pAmountBreastfeeding1, pAmountBreastfeeding2, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub UpdateRiskFactorCategoriesAsync(ByVal pCertificationId As Integer, ByVal pWicStatus As String, ByVal pAgeCategory As String, ByVal pAmountBreastfeeding1 As String, ByVal pAmountBreastfeeding2 As String, ByVal userState As Object)
            ' Creates the completion delegate on the first event-style call only.
            If (Me.UpdateRiskFactorCategoriesOperationCompleted Is Nothing) Then
                Me.UpdateRiskFactorCategoriesOperationCompleted = AddressOf Me.OnUpdateRiskFactorCategoriesOperationCompleted
            End If
            ' The argument array is built for each call, so concurrent calls do not share their
            ' inputs.
            Me.InvokeAsync("UpdateRiskFactorCategories", New Object() {pCertificationId, pWicStatus, pAgeCategory, pAmountBreastfeeding1, pAmountBreastfeeding2}, Me.UpdateRiskFactorCategoriesOperationCompleted, userState)
        End Sub

        Private Sub OnUpdateRiskFactorCategoriesOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the outcome of the update is not observed.
            If (Not (Me.UpdateRiskFactorCategoriesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Result, error and cancellation flag reach the handler unchanged.
                RaiseEvent UpdateRiskFactorCategoriesCompleted(Me, New UpdateRiskFactorCategoriesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <CompressionSoapExtensionAttribute()> _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetClinicCaseLoad", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetClinicCaseLoad(ByVal AgencyId As String, ByVal ClinicId As String) As String
            ' AgencyId and ClinicId are both strings, sent agency first. Swapping them compiles
            ' but queries a different pair.
            Dim results() As Object = Me.Invoke("GetClinicCaseLoad", New Object() {AgencyId, ClinicId})
            ' Returns the case-load reply as a single string, with no parsing done here.
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginGetClinicCaseLoad(ByVal AgencyId As String, ByVal ClinicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two-string request, non-blocking.
            Return Me.BeginInvoke("GetClinicCaseLoad", New Object() {AgencyId, ClinicId}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndGetClinicCaseLoad(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any fault from the request, and otherwise returns the string reply.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub GetClinicCaseLoadAsync(ByVal AgencyId As String, ByVal ClinicId As String)
            ' Event-style call with no user state.
            Me.GetClinicCaseLoadAsync(AgencyId, ClinicId, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GetClinicCaseLoadAsync(ByVal AgencyId As String, ByVal ClinicId As String, ByVal userState As Object)
            ' Creates the completion delegate once, so later calls reuse it.
            If (Me.GetClinicCaseLoadOperationCompleted Is Nothing) Then
                Me.GetClinicCaseLoadOperationCompleted = AddressOf Me.OnGetClinicCaseLoadOperationCompleted
            End If
            ' Supplying the agency and clinic pair as userState would let the handler match
            ' replies to requests.
            Me.InvokeAsync("GetClinicCaseLoad", New Object() {AgencyId, ClinicId}, Me.GetClinicCaseLoadOperationCompleted, userState)
        End Sub

        Private Sub OnGetClinicCaseLoadOperationCompleted(ByVal arg As Object)
            ' When nothing is subscribed, the reply is ignored.
            If (Not (Me.GetClinicCaseLoadCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the raw result array and completion status to
                ' GetClinicCaseLoadCompletedEventArgs.
                RaiseEvent GetClinicCaseLoadCompleted(Me, New GetClinicCaseLoadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveClinicCaseLoad", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtensionAttribute()> _
        Public Function SaveClinicCaseLoad(ByVal CliniccaseLoad As String) As Object
            ' The whole case load travels as one string argument. The return type is Object, so
            ' callers receive whatever the serializer produced for the reply element.
            Dim results() As Object = Me.Invoke("SaveClinicCaseLoad", New Object() {CliniccaseLoad})
            ' Casting to Object converts nothing, so callers must check the runtime type of the
            ' value themselves.
            Return CType(results(0), Object)
        End Function

        '''<remarks/>
        Public Function BeginSaveClinicCaseLoad(ByVal CliniccaseLoad As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking send of the same single string.
            Return Me.BeginInvoke("SaveClinicCaseLoad", New Object() {CliniccaseLoad}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndSaveClinicCaseLoad(ByVal asyncResult As System.IAsyncResult) As Object
            ' Returns the reply untyped, as the blocking method does, and throws here on failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), Object)
        End Function

        '''<remarks/>
        Public Overloads Sub SaveClinicCaseLoadAsync(ByVal CliniccaseLoad As String)
            ' Event-style save without user state.
            Me.SaveClinicCaseLoadAsync(CliniccaseLoad, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub SaveClinicCaseLoadAsync(ByVal CliniccaseLoad As String, ByVal userState As Object)
            ' Creates the completion delegate once, so later saves reuse the same handler.
            If (Me.SaveClinicCaseLoadOperationCompleted Is Nothing) Then
                Me.SaveClinicCaseLoadOperationCompleted = AddressOf Me.OnSaveClinicCaseLoadOperationCompleted
            End If
            ' Returns before the save happens on the server. Success is known only when the
            ' Completed event reports no Error.
            Me.InvokeAsync("SaveClinicCaseLoad", New Object() {CliniccaseLoad}, Me.SaveClinicCaseLoadOperationCompleted, userState)
        End Sub

        Private Sub OnSaveClinicCaseLoadOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, a failed save is silent.
            If (Not (Me.SaveClinicCaseLoadCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The untyped reply is passed to the event args inside the result array.
                RaiseEvent SaveClinicCaseLoadCompleted(Me, New SaveClinicCaseLoadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetCheckPickupListItems", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtensionAttribute()> _
        Public Function GetCheckPickupListItems(ByVal selectedClinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal agencyID As String) As String
            ' The selectedClinicIds array occupies a single slot of the argument array and is
            ' serialized as one element holding its items. This method does not check that
            ' fromDate comes before toDate or that the array is non-empty.
            Dim results() As Object = Me.Invoke("GetCheckPickupListItems", New Object() {selectedClinicIds, fromDate, toDate, agencyID})
            ' Returns the server's string reply, or Nothing when the reply element had no value.
            Return CType(results(0), String)
        End Function
    End Class

End Namespace
