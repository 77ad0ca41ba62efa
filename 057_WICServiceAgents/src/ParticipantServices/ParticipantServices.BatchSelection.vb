' Client-side proxy members that call remote SOAP operations over HTTP, all routed through the
' base SoapHttpClientProtocol. An operation is exposed in up to four forms: a blocking call
' through Invoke, a Begin/End pair through BeginInvoke and EndInvoke, and event-based Async
' overloads through InvokeAsync. Arguments are packed into an object array in parameter order, and
' the return value is read from element 0 of the results array. The Async path keeps one
' completion delegate field per operation, created on first use and shared by later calls. That
' delegate leads to a private On...Completed handler, which wraps the outcome in a typed event
' args object and raises the matching Completed event.
Imports System.ComponentModel
Imports System.Web
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ParticipantServices
    
    Partial Public Class ParticipantServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Function BeginGetAllWaitingListProfiles(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' New Object(-1) {} has bounds 0 to -1, so it is a zero-length array and the request
            ' carries no parameters. The returned IAsyncResult must later be passed to
            ' EndGetAllWaitingListProfiles to obtain the string.
            Return Me.BeginInvoke("GetAllWaitingListProfiles", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAllWaitingListProfiles(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the response has not arrived yet. A failure of the remote call is
            ' thrown here, not from the Begin method.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 holds the operation's return value. CType of a Nothing element yields
            ' Nothing, so callers can receive a null string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAllWaitingListProfilesAsync()
            ' Delegates with a Nothing userState, so the UserState in the completed event args
            ' will be Nothing.
            Me.GetAllWaitingListProfilesAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAllWaitingListProfilesAsync(ByVal userState As Object)
            ' The completion delegate is created once and kept in the field, so later calls reuse
            ' the same callback instead of building a new one each time.
            If (Me.GetAllWaitingListProfilesOperationCompleted Is Nothing) Then
                Me.GetAllWaitingListProfilesOperationCompleted = AddressOf Me.OnGetAllWaitingListProfilesOperationCompleted
            End If
            ' InvokeAsync returns at once. When the response arrives, the base class calls the
            ' delegate with an InvokeCompletedEventArgs, posted through the synchronization
            ' context captured at this call, so a UI caller is notified on its own thread.
            Me.InvokeAsync("GetAllWaitingListProfiles", New Object(-1) {}, Me.GetAllWaitingListProfilesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when each GetAllWaitingListProfilesAsync call completes. Its argument is the
        ''' InvokeCompletedEventArgs built by InvokeAsync, which is why the cast below holds.
        ''' </summary>
        Private Sub OnGetAllWaitingListProfilesOperationCompleted(ByVal arg As Object)
            ' GetAllWaitingListProfilesCompletedEvent is the delegate field Visual Basic generates
            ' behind the GetAllWaitingListProfilesCompleted event. When no handler is attached it
            ' is Nothing, and the outcome is dropped without building event args.
            If (Not (Me.GetAllWaitingListProfilesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through unchanged. A failed
                ' or cancelled call therefore still raises the event, and the failure reaches
                ' handlers through the args rather than as an exception here.
                RaiseEvent GetAllWaitingListProfilesCompleted(Me, New GetAllWaitingListProfilesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetPriorityWICStatusReferences", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtension()> _
        Public Function GetPriorityWICStatusReferences(ByVal WLEligibilityProfileID As Integer) As System.Data.DataSet
            ' Blocks until the response arrives. The name string must match this method's name,
            ' because the protocol looks up the SoapDocumentMethod settings by that name. With the
            ' Wrapped style, the integer is sent as a child element named after the parameter.
            Dim results() As Object = Me.Invoke("GetPriorityWICStatusReferences", New Object() {WLEligibilityProfileID})
            ' Element 0 is deserialized as a DataSet. It is Nothing when the response carries no
            ' value.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetPriorityWICStatusReferences(ByVal WLEligibilityProfileID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same one-element array as the blocking call, with the Integer boxed at
            ' index 0. Pair the result with EndGetPriorityWICStatusReferences.
            Return Me.BeginInvoke("GetPriorityWICStatusReferences", New Object() {WLEligibilityProfileID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetPriorityWICStatusReferences(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' EndInvoke waits for completion or throws the call's failure, and element 0 is then
            ' cast to DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetPriorityWICStatusReferencesAsync(ByVal WLEligibilityProfileID As Integer)
            ' Forwards with a Nothing userState, so the event's UserState is Nothing.
            Me.GetPriorityWICStatusReferencesAsync(WLEligibilityProfileID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetPriorityWICStatusReferencesAsync(ByVal WLEligibilityProfileID As Integer, ByVal userState As Object)
            If (Me.GetPriorityWICStatusReferencesOperationCompleted Is Nothing) Then
                ' Lazily creates the shared completion delegate, so repeated calls do not each
                ' allocate one.
                Me.GetPriorityWICStatusReferencesOperationCompleted = AddressOf Me.OnGetPriorityWICStatusReferencesOperationCompleted
            End If
            ' Starts the call without blocking. Completion goes to
            ' OnGetPriorityWICStatusReferencesOperationCompleted through the stored delegate.
            Me.InvokeAsync("GetPriorityWICStatusReferences", New Object() {WLEligibilityProfileID}, Me.GetPriorityWICStatusReferencesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPriorityWICStatusReferencesOperationCompleted(ByVal arg As Object)
            ' Skips building event args when nothing has subscribed to
            ' GetPriorityWICStatusReferencesCompleted.
            If (Not (Me.GetPriorityWICStatusReferencesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the raw results, error, cancellation flag and user state in the
                ' operation's own event args type before raising the event.
                RaiseEvent GetPriorityWICStatusReferencesCompleted(Me, New GetPriorityWICStatusReferencesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/UpdateWLEligibilityProfile", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtension()> _
        Public Function UpdateWLEligibilityProfile(ByVal xmlWaitingListEligibilityProfile As String, ByVal WaitingListEligibilityProfileCriteria As System.Data.DataTable, ByVal UserID As String) As String
            ' Array positions must follow the declared order: index 0 is the XML string, 1 the
            ' DataTable and 2 the user id. The base class maps entries to SOAP parameters by
            ' position, so reordering only the array would send values under the wrong element
            ' names.
            Dim results() As Object = Me.Invoke("UpdateWLEligibilityProfile", New Object() {xmlWaitingListEligibilityProfile, WaitingListEligibilityProfileCriteria, UserID})
            Return CType(results(0),String)
        End Function

        '''<remarks/>
        Public Function BeginUpdateWLEligibilityProfile(ByVal xmlWaitingListEligibilityProfile As String, ByVal WaitingListEligibilityProfileCriteria As System.Data.DataTable, ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same three-element array as the blocking call. The IAsyncResult must go to
            ' EndUpdateWLEligibilityProfile.
            Return Me.BeginInvoke("UpdateWLEligibilityProfile", New Object() {xmlWaitingListEligibilityProfile, WaitingListEligibilityProfileCriteria, UserID}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndUpdateWLEligibilityProfile(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' EndInvoke waits or rethrows the failure. The string return value is element 0, and
            ' it is Nothing if the response holds none.
            Return CType(results(0),String)
        End Function

        '''<remarks/>
        Public Overloads Sub UpdateWLEligibilityProfileAsync(ByVal xmlWaitingListEligibilityProfile As String, ByVal WaitingListEligibilityProfileCriteria As System.Data.DataTable, ByVal UserID As String)
            ' Forwards all three arguments unchanged, adding a Nothing userState.
            Me.UpdateWLEligibilityProfileAsync(xmlWaitingListEligibilityProfile, WaitingListEligibilityProfileCriteria, UserID, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub UpdateWLEligibilityProfileAsync(ByVal xmlWaitingListEligibilityProfile As String, ByVal WaitingListEligibilityProfileCriteria As System.Data.DataTable, ByVal UserID As String, ByVal userState As Object)
            ' Creates the completion delegate only on the first asynchronous call and reuses it
            ' afterwards.
            If (Me.UpdateWLEligibilityProfileOperationCompleted Is Nothing) Then
                Me.UpdateWLEligibilityProfileOperationCompleted = AddressOf Me.OnUpdateWLEligibilityProfileOperationCompleted
            End If
            ' Non-blocking variant of UpdateWLEligibilityProfile. The userState is handed back in
            ' the completed event args.
            Me.InvokeAsync("UpdateWLEligibilityProfile", New Object() {xmlWaitingListEligibilityProfile, WaitingListEligibilityProfileCriteria, UserID}, Me.UpdateWLEligibilityProfileOperationCompleted, userState)
        End Sub

        Private Sub OnUpdateWLEligibilityProfileOperationCompleted(ByVal arg As Object)
            ' Raises nothing, and allocates nothing, when no handler is attached to
            ' UpdateWLEligibilityProfileCompleted.
            If (Not (Me.UpdateWLEligibilityProfileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the outcome, including any Error or cancellation, to subscribers in
                ' UpdateWLEligibilityProfileCompletedEventArgs.
                RaiseEvent UpdateWLEligibilityProfileCompleted(Me, New UpdateWLEligibilityProfileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SurveyItemIsInUse", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtension()> _
        Public Function SurveyItemIsInUse(ByVal pStateUseCodeID As String, ByVal pStateUseCaptionID As String, ByVal pLocalUseCodeID As String, ByVal pLocalUseCaptionID As String) As String
            ' The four strings are packed by position: state code 0, state caption 1, local code
            ' 2, local caption 3. Swapping two of them in the array would send each value under
            ' the other's parameter name.
            Dim results() As Object = Me.Invoke("SurveyItemIsInUse", New Object() {pStateUseCodeID, pStateUseCaptionID, pLocalUseCodeID, pLocalUseCaptionID})
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginSurveyItemIsInUse(ByVal pStateUseCodeID As String, ByVal pStateUseCaptionID As String, ByVal pLocalUseCodeID As String, ByVal pLocalUseCaptionID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same four-element array as the blocking call, with the callback and
            ' asyncState given to BeginInvoke.
            Return Me.BeginInvoke("SurveyItemIsInUse", New Object() {pStateUseCodeID, pStateUseCaptionID, pLocalUseCodeID, pLocalUseCaptionID}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndSurveyItemIsInUse(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 carries the string result. A Nothing value stays Nothing after CType.
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub SurveyItemIsInUseAsync(ByVal pStateUseCodeID As String, ByVal pStateUseCaptionID As String, ByVal pLocalUseCodeID As String, ByVal pLocalUseCaptionID As String)
            ' Supplies Nothing as userState and otherwise forwards the four identifiers in the
            ' same order.
            Me.SurveyItemIsInUseAsync(pStateUseCodeID, pStateUseCaptionID, pLocalUseCodeID, pLocalUseCaptionID, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub SurveyItemIsInUseAsync(ByVal pStateUseCodeID As String, ByVal pStateUseCaptionID As String, ByVal pLocalUseCodeID As String, ByVal pLocalUseCaptionID As String, ByVal userState As Object)
            ' The stored delegate is shared by all SurveyItemIsInUseAsync calls on this instance
            ' after the first one sets it.
            If (Me.SurveyItemIsInUseOperationCompleted Is Nothing) Then
                Me.SurveyItemIsInUseOperationCompleted = AddressOf Me.OnSurveyItemIsInUseOperationCompleted
            End If
            ' The call proceeds in the background. Its completion is routed through
            ' OnSurveyItemIsInUseOperationCompleted.
            Me.InvokeAsync("SurveyItemIsInUse", New Object() {pStateUseCodeID, pStateUseCaptionID, pLocalUseCodeID, pLocalUseCaptionID}, Me.SurveyItemIsInUseOperationCompleted, userState)
        End Sub

        Private Sub OnSurveyItemIsInUseOperationCompleted(ByVal arg As Object)
            ' Checks the generated event field so that no event args are built when no handler
            ' exists.
            If (Not (Me.SurveyItemIsInUseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes Results, Error, Cancelled and UserState through to
                ' SurveyItemIsInUseCompletedEventArgs unchanged.
                RaiseEvent SurveyItemIsInUseCompleted(Me, New SurveyItemIsInUseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/UpdateRiskFactorCategories", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtension()> _
        Public Function UpdateRiskFactorCategories(ByVal pCertificationId As Integer, ByVal pWicStatus As String, ByVal pAgeCategory As String, ByVal pAmountBreastfeeding1 As String, ByVal pAmountBreastfeeding2 As String) As String
            ' pCertificationId is boxed as an Integer at index 0, and the four strings follow at
            ' indexes 1 to 4. The two breastfeeding amounts are separate parameters, so their
            ' order in the array matters.
            Dim results() As Object = Me.Invoke("UpdateRiskFactorCategories", New Object() {pCertificationId, pWicStatus, pAgeCategory, pAmountBreastfeeding1, pAmountBreastfeeding2})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginUpdateRiskFactorCategories(ByVal pCertificationId As Integer, ByVal pWicStatus As String, ByVal pAgeCategory As String, ByVal pAmountBreastfeeding1 As String, ByVal pAmountBreastfeeding2 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Builds the same five-element array as the blocking call. The result must be
            ' collected with EndUpdateRiskFactorCategories.
            Return Me.BeginInvoke("UpdateRiskFactorCategories", New Object() {pCertificationId, pWicStatus, pAgeCategory, pAmountBreastfeeding1, pAmountBreastfeeding2}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUpdateRiskFactorCategories(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Blocks until completion if needed, then returns element 0 as a string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateRiskFactorCategoriesAsync(ByVal pCertificationId As Integer, ByVal pWicStatus As String, ByVal pAgeCategory As String, ByVal pAmountBreastfeeding1 As String, ByVal pAmountBreastfeeding2 As String)
            ' Forwards the five arguments unchanged with a Nothing userState.
            Me.UpdateRiskFactorCategoriesAsync(pCertificationId, pWicStatus, pAgeCategory, pAmountBreastfeeding1, pAmountBreastfeeding2, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateRiskFactorCategoriesAsync(ByVal pCertificationId As Integer, ByVal pWicStatus As String, ByVal pAgeCategory As String, ByVal pAmountBreastfeeding1 As String, ByVal pAmountBreastfeeding2 As String, ByVal userState As Object)
            If (Me.UpdateRiskFactorCategoriesOperationCompleted Is Nothing) Then
                ' Assigned only while the field is Nothing, so the delegate is built once per
                ' proxy instance.
                Me.UpdateRiskFactorCategoriesOperationCompleted = AddressOf Me.OnUpdateRiskFactorCategoriesOperationCompleted
            End If
            ' Non-blocking call. The userState comes back in
            ' UpdateRiskFactorCategoriesCompletedEventArgs.
            Me.InvokeAsync("UpdateRiskFactorCategories", New Object() {pCertificationId, pWicStatus, pAgeCategory, pAmountBreastfeeding1, pAmountBreastfeeding2}, Me.UpdateRiskFactorCategoriesOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateRiskFactorCategoriesOperationCompleted(ByVal arg As Object)
            ' Returns without work when UpdateRiskFactorCategoriesCompleted has no subscribers.
            If (Not (Me.UpdateRiskFactorCategoriesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the event even for a failed or cancelled call, carrying Error and
                ' Cancelled from the base class.
                RaiseEvent UpdateRiskFactorCategoriesCompleted(Me, New UpdateRiskFactorCategoriesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/IsEBTHouseholdAccountStatusActive", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtension()> _
        Public Function IsEBTHouseholdAccountStatusActive(ByVal householdID As String, ByVal computerName As String, ByVal clinicId As String, ByVal agencyId As String, ByVal isComplianceBuy As Boolean) As String
            ' The Boolean isComplianceBuy is boxed at index 4, after the four strings. The
            ' service's answer comes back as a string, not a Boolean.
            Dim results() As Object = Me.Invoke("IsEBTHouseholdAccountStatusActive", New Object() {householdID, computerName, clinicId, agencyId, isComplianceBuy})
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginIsEBTHouseholdAccountStatusActive(ByVal householdID As String, ByVal computerName As String, ByVal clinicId As String, ByVal agencyId As String, ByVal isComplianceBuy As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same five-element array as the blocking call. Pair the result with
            ' EndIsEBTHouseholdAccountStatusActive.
            Return Me.BeginInvoke("IsEBTHouseholdAccountStatusActive", New Object() {householdID, computerName, clinicId, agencyId, isComplianceBuy}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndIsEBTHouseholdAccountStatusActive(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns element 0 as a string, or Nothing when the response holds no value.
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub IsEBTHouseholdAccountStatusActiveAsync(ByVal householdID As String, ByVal computerName As String, ByVal clinicId As String, ByVal agencyId As String, ByVal isComplianceBuy As Boolean)
            ' Adds a Nothing userState and forwards the other five arguments in order.
            Me.IsEBTHouseholdAccountStatusActiveAsync(householdID, computerName, clinicId, agencyId, isComplianceBuy, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub IsEBTHouseholdAccountStatusActiveAsync(ByVal householdID As String, ByVal computerName As String, ByVal clinicId As String, ByVal agencyId As String, ByVal isComplianceBuy As Boolean, ByVal userState As Object)
            ' Creates the completion delegate lazily and keeps it for later calls.
            If (Me.IsEBTHouseholdAccountStatusActiveOperationCompleted Is Nothing) Then
                Me.IsEBTHouseholdAccountStatusActiveOperationCompleted = AddressOf Me.OnIsEBTHouseholdAccountStatusActiveOperationCompleted
            End If
            ' Starts the check without blocking. The result arrives through
            ' IsEBTHouseholdAccountStatusActiveCompleted.
            Me.InvokeAsync("IsEBTHouseholdAccountStatusActive", New Object() {householdID, computerName, clinicId, agencyId, isComplianceBuy}, Me.IsEBTHouseholdAccountStatusActiveOperationCompleted, userState)
        End Sub

        Private Sub OnIsEBTHouseholdAccountStatusActiveOperationCompleted(ByVal arg As Object)
            ' Does nothing when no handler is attached to
            ' IsEBTHouseholdAccountStatusActiveCompleted.
            If (Not (Me.IsEBTHouseholdAccountStatusActiveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the base class's outcome into
                ' IsEBTHouseholdAccountStatusActiveCompletedEventArgs for subscribers.
                RaiseEvent IsEBTHouseholdAccountStatusActiveCompleted(Me, New IsEBTHouseholdAccountStatusActiveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SetEBTHouseholdAccountStatusActive", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtension()> _
        Public Function SetEBTHouseholdAccountStatusActive(ByVal householdID As String, ByVal computerName As String, ByVal IsActive As String, ByVal clinicId As String, ByVal agencyId As String) As String
            ' IsActive is a String placed at index 2, ahead of clinicId and agencyId. In
            ' IsEBTHouseholdAccountStatusActive, clinicId sits at index 2 instead, so the two
            ' parameter lists are not interchangeable.
            Dim results() As Object = Me.Invoke("SetEBTHouseholdAccountStatusActive", New Object() {householdID, computerName, IsActive, clinicId, agencyId})
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginSetEBTHouseholdAccountStatusActive(ByVal householdID As String, ByVal computerName As String, ByVal IsActive As String, ByVal clinicId As String, ByVal agencyId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same five-element array as the blocking call, in the same order.
            Return Me.BeginInvoke("SetEBTHouseholdAccountStatusActive", New Object() {householdID, computerName, IsActive, clinicId, agencyId}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndSetEBTHouseholdAccountStatusActive(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Waits or rethrows, then returns element 0 cast to String.
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub SetEBTHouseholdAccountStatusActiveAsync(ByVal householdID As String, ByVal computerName As String, ByVal IsActive As String, ByVal clinicId As String, ByVal agencyId As String)
            ' Forwards unchanged with a Nothing userState.
            Me.SetEBTHouseholdAccountStatusActiveAsync(householdID, computerName, IsActive, clinicId, agencyId, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub SetEBTHouseholdAccountStatusActiveAsync(ByVal householdID As String, ByVal computerName As String, ByVal IsActive As String, ByVal clinicId As String, ByVal agencyId As String, ByVal userState As Object)
            ' Builds the completion delegate on first use only.
            If (Me.SetEBTHouseholdAccountStatusActiveOperationCompleted Is Nothing) Then
                Me.SetEBTHouseholdAccountStatusActiveOperationCompleted = AddressOf Me.OnSetEBTHouseholdAccountStatusActiveOperationCompleted
            End If
            ' Non-blocking call. Completion is dispatched through
            ' OnSetEBTHouseholdAccountStatusActiveOperationCompleted.
            Me.InvokeAsync("SetEBTHouseholdAccountStatusActive", New Object() {householdID, computerName, IsActive, clinicId, agencyId}, Me.SetEBTHouseholdAccountStatusActiveOperationCompleted, userState)
        End Sub

        Private Sub OnSetEBTHouseholdAccountStatusActiveOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when SetEBTHouseholdAccountStatusActiveCompleted has no
            ' handler.
            If (Not (Me.SetEBTHouseholdAccountStatusActiveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes Results, Error, Cancelled and UserState unchanged into
                ' SetEBTHouseholdAccountStatusActiveCompletedEventArgs.
                RaiseEvent SetEBTHouseholdAccountStatusActiveCompleted(Me, New SetEBTHouseholdAccountStatusActiveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetParticipantsForBatchPreprocess", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtension()> _
        Public Function GetParticipantsForBatchPreprocess(ByVal AgencyID As String, ByVal ClinicID As String, ByVal EndDate As String, ByVal RowStart As Integer, ByVal RowEnd As Integer, ByVal TermIDs As String, ByVal UserID As String, ByVal IssuanceType As Integer, ByVal HouseHoldId As String, ByVal TodayDate As String, ByVal City As String, ByVal ReadyStatus As String) As String
            ' Twelve arguments are packed by position. RowStart is at index 3, RowEnd at 4 and
            ' IssuanceType at 7, the only Integers; EndDate and TodayDate travel as strings, so
            ' their format is whatever the caller supplies.
            Dim results() As Object = Me.Invoke("GetParticipantsForBatchPreprocess", New Object() {AgencyID, ClinicID, EndDate, RowStart, RowEnd, TermIDs, UserID, IssuanceType, HouseHoldId, TodayDate, City, ReadyStatus})
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginGetParticipantsForBatchPreprocess(ByVal AgencyID As String, ByVal ClinicID As String, ByVal EndDate As String, ByVal RowStart As Integer, ByVal RowEnd As Integer, ByVal TermIDs As String, ByVal UserID As String, ByVal IssuanceType As Integer, ByVal HouseHoldId As String, ByVal TodayDate As String, ByVal City As String, ByVal ReadyStatus As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same twelve-element array as the blocking call, followed by the callback
            ' and asyncState.
            Return Me.BeginInvoke("GetParticipantsForBatchPreprocess", New Object() {AgencyID, ClinicID, EndDate, RowStart, RowEnd, TermIDs, UserID, IssuanceType, HouseHoldId, TodayDate, City, ReadyStatus}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndGetParticipantsForBatchPreprocess(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns element 0 as a string once the call completes, or throws the call's failure.
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub GetParticipantsForBatchPreprocessAsync(ByVal AgencyID As String, ByVal ClinicID As String, ByVal EndDate As String, ByVal RowStart As Integer, ByVal RowEnd As Integer, ByVal TermIDs As String, ByVal UserID As String, ByVal IssuanceType As Integer, ByVal HouseHoldId As String, ByVal TodayDate As String, ByVal City As String, ByVal ReadyStatus As String)
            ' Forwards all twelve arguments unchanged with a Nothing userState.
            Me.GetParticipantsForBatchPreprocessAsync(AgencyID, ClinicID, EndDate, RowStart, RowEnd, TermIDs, UserID, IssuanceType, HouseHoldId, TodayDate, City, ReadyStatus, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GetParticipantsForBatchPreprocessAsync(ByVal AgencyID As String, ByVal ClinicID As String, ByVal EndDate As String, ByVal RowStart As Integer, ByVal RowEnd As Integer, ByVal TermIDs As String, ByVal UserID As String, ByVal IssuanceType As Integer, ByVal HouseHoldId As String, ByVal TodayDate As String, ByVal City As String, ByVal ReadyStatus As String, ByVal userState As Object)
            ' The completion delegate is created once and reused by later
            ' GetParticipantsForBatchPreprocessAsync calls.
            If (Me.GetParticipantsForBatchPreprocessOperationCompleted Is Nothing) Then
                Me.GetParticipantsForBatchPreprocessOperationCompleted = AddressOf Me.OnGetParticipantsForBatchPreprocessOperationCompleted
            End If
            ' Starts the call in the background. The userState comes back in the completed event
            ' args.
            Me.InvokeAsync("GetParticipantsForBatchPreprocess", New Object() {AgencyID, ClinicID, EndDate, RowStart, RowEnd, TermIDs, UserID, IssuanceType, HouseHoldId, TodayDate, City, ReadyStatus}, Me.GetParticipantsForBatchPreprocessOperationCompleted, userState)
        End Sub

        Private Sub OnGetParticipantsForBatchPreprocessOperationCompleted(ByVal arg As Object)
            ' Raises nothing when no handler is attached to
            ' GetParticipantsForBatchPreprocessCompleted.
            If (Not (Me.GetParticipantsForBatchPreprocessCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the outcome, including any error or cancellation, in
                ' GetParticipantsForBatchPreprocessCompletedEventArgs.
                RaiseEvent GetParticipantsForBatchPreprocessCompleted(Me, New GetParticipantsForBatchPreprocessCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetParticipantsForBatch", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtension()> _
        Public Function GetParticipantsForBatch(ByVal AgencyID As String, ByVal ClinicID As String, ByVal EndDate As String, ByVal RowStart As Integer, ByVal RowEnd As Integer, ByVal TermIDs As String, ByVal UserID As String, ByVal IssuanceType As Integer, ByVal HouseHoldId As String, ByVal TodayDate As String, ByVal City As String, ByVal ReadyStatus As String) As String
            ' Takes the same twelve parameters, in the same order, as
            ' GetParticipantsForBatchPreprocess but names a different operation. Only the name
            ' string decides which remote operation runs.
            Dim results() As Object = Me.Invoke("GetParticipantsForBatch", New Object() {AgencyID, ClinicID, EndDate, RowStart, RowEnd, TermIDs, UserID, IssuanceType, HouseHoldId, TodayDate, City, ReadyStatus})
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginGetParticipantsForBatch(ByVal AgencyID As String, ByVal ClinicID As String, ByVal EndDate As String, ByVal RowStart As Integer, ByVal RowEnd As Integer, ByVal TermIDs As String, ByVal UserID As String, ByVal IssuanceType As Integer, ByVal HouseHoldId As String, ByVal TodayDate As String, ByVal City As String, ByVal ReadyStatus As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same twelve-element array asynchronously. The IAsyncResult it returns
            ' identifies this call to the base class's EndInvoke.
            Return Me.BeginInvoke("GetParticipantsForBatch", New Object() {AgencyID, ClinicID, EndDate, RowStart, RowEnd, TermIDs, UserID, IssuanceType, HouseHoldId, TodayDate, City, ReadyStatus}, callback, asyncState)
        End Function

    End Class
    
End Namespace
