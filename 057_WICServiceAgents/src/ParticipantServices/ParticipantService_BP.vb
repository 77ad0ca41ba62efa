' Calls a remote SOAP participant service. Each operation has a blocking function that packs its
' arguments, in signature order, into an object array. That function hands the array to the base
' class's Invoke and returns the first element of the reply. Asynchronous overloads send the same
' array through InvokeAsync and report back through a Completed event. The event-argument classes
' keep the raw reply array and hand out a typed Result only after rethrowing any error or
' cancellation. The import supplies ProcessException, which SaveClinicCaseLoad raises for SOAP
' faults whose detail starts with a Fault element.
Imports DRALENIA.BPDS.DataAccess

Namespace ParticipantServices

Partial Public Class Participant
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

    '<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://participantservices.example/ParticipantServices/Participant/GetPotentialDuplicateParticipantsByStateWicIDs", RequestNamespace:="http://participantservices.example/ParticipantServices/Participant", ResponseNamespace:="http://participantservices.example/ParticipantServices/Participant", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetPotentialDuplicateParticipantsByStateWicIDs(ByVal localAgencyId As Int32, ByVal stateId As Int32, ByVal stateWicId As String) As String
        ' Invoke finds this function's SOAP metadata by the name in the string, so the string must
        ' match the function name exactly. It serializes the array as child elements named after
        ' this function's parameters, in the same order, and blocks until the reply arrives. The
        ' reply comes back as an object array whose element 0 is the return value. A SOAP fault
        ' surfaces as a SoapException and a transport failure as a WebException; neither is caught
        ' here.
        Return CStr(Me.Invoke("GetPotentialDuplicateParticipantsByStateWicIDs", New Object() {localAgencyId, stateId, stateWicId})(0))
    End Function

    '<remarks/>
    Public Sub GetPotentialDuplicateParticipantsByStateWicIDsAsync(ByVal localAgencyId As Int32, ByVal stateId As Int32, ByVal stateWicId As String)
        ' This operation has no overload that takes a userState, so InvokeAsync is called without
        ' one and the completed event's UserState is Nothing for every call made this way.
        ' InvokeAsync returns at once. The reply, error or cancellation arrives later through the
        ' private handler named in the AddressOf.
        Me.InvokeAsync("GetPotentialDuplicateParticipantsByStateWicIDs", New Object() {localAgencyId, stateId, stateWicId}, AddressOf Me.OnGetPotentialDuplicateParticipantsByStateWicIDsInvokeCompleted)
    End Sub

    ''' <summary>
    ''' Runs when InvokeAsync finishes. It is posted to the synchronization context that was current
    ''' when the call started, so a call begun on a UI thread completes back on that thread.
    ''' </summary>
    Private Sub OnGetPotentialDuplicateParticipantsByStateWicIDsInvokeCompleted(ByVal arg As Object)
        ' InvokeAsync hands its callback an InvokeCompletedEventArgs typed as Object. The CType
        ' recovers it and would throw InvalidCastException if this handler were passed anything
        ' else.
        Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
        ' Results, Error, Cancelled and UserState are copied into this operation's own args type,
        ' so subscribers read a String through Result. With no subscribers RaiseEvent does nothing
        ' and the reply is dropped, along with any error it carried.
        RaiseEvent GetPotentialDuplicateParticipantsByStateWicIDsCompleted(Me, New GetPotentialDuplicateParticipantsByStateWicIDsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
    End Sub

    '<remarks/>
    Public Event GetPotentialDuplicateParticipantsByStateWicIDsCompleted As GetPotentialDuplicateParticipantsByStateWicIDsCompletedEventHandler

    '<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://participantservices.example/ParticipantServices/Participant/GetDuplicateParticipant", RequestNamespace:="http://participantservices.example/ParticipantServices/Participant", ResponseNamespace:="http://participantservices.example/ParticipantServices/Participant", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetDuplicateParticipant(ByVal localAgencyId As Int32, ByVal cardNumber As String, ByVal participantId As String) As String
        ' The array order must follow the parameter list. Serialization pairs array position n
        ' with the nth declared parameter and names the element after it. Reordering the array
        ' would send cardNumber's value under the participantId element, or the reverse, without
        ' any compile error.
        Dim results() As Object = Me.Invoke("GetDuplicateParticipant", New Object() {localAgencyId, cardNumber, participantId})
        ' Only index 0 is read because the operation has no ByRef parameters. The reply array
        ' therefore carries just the return value.
        Return CType(results(0), String)
    End Function

    '<remarks/>
    Public Overloads Sub GetDuplicateParticipantAsync(ByVal localAgencyId As Integer, ByVal cardNumber As String, ByVal participantId As String)
        ' Convenience overload that forwards with a Nothing userState. Integer here and Int32 in
        ' the blocking function are the same type, so both forms accept the same arguments.
        Me.GetDuplicateParticipantAsync(localAgencyId, cardNumber, participantId, Nothing)
    End Sub

    '<remarks/>
    Public Overloads Sub GetDuplicateParticipantAsync(ByVal localAgencyId As Integer, ByVal cardNumber As String, ByVal participantId As String, ByVal userState As Object)
        ' userState comes back unchanged in the completed event's UserState and is the key
        ' CancelAsync uses to pick this call. Passing a distinct object per request lets one
        ' handler tell concurrent replies apart.
        Me.InvokeAsync("GetDuplicateParticipant", New Object() {localAgencyId, cardNumber, participantId}, Me.GetDuplicateParticipantOperationCompleted, userState)
    End Sub

    '<remarks/>
    Public Event GetDuplicateParticipantCompleted As GetDuplicateParticipantCompletedEventHandler

    '<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://participantservices.example/ParticipantServices/Participant/SaveDuplicateParticipant", RequestNamespace:="http://participantservices.example/ParticipantServices/Participant", ResponseNamespace:="http://participantservices.example/ParticipantServices/Participant", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function SaveDuplicateParticipant(ByVal userId As String, ByVal participantId As String, ByVal cardNumber As String, ByVal duplicateCardNumber As String, ByVal stateId As Integer, ByVal stateWicId As String, ByVal displayFullName As String, ByVal duplicateDate As String, ByVal dataSourceId As String) As String
        ' Nine values go in parameter order. stateId is the only Integer and travels as a numeric
        ' element. duplicateDate is sent as whatever text the caller supplies, with no date
        ' parsing or formatting on this side.
        Dim results() As Object = Me.Invoke("SaveDuplicateParticipant", New Object() {userId, participantId, cardNumber, duplicateCardNumber, stateId, stateWicId, displayFullName, duplicateDate, dataSourceId})
        ' The service's reply is returned as an uninterpreted String. Any status it encodes must
        ' be checked by the caller, because this method reports failure only by throwing.
        Return CType(results(0), String)
    End Function

    '<remarks/>
    Public Overloads Sub SaveDuplicateParticipantAsync(ByVal userId As String, ByVal participantId As String, ByVal cardNumber As String, ByVal duplicateCardNumber As String, ByVal stateId As Integer, ByVal stateWicId As String, ByVal displayFullName As String, ByVal duplicateDate As String, ByVal dataSourceId As String)
        ' Forwards with a Nothing userState, so completions started through this overload cannot
        ' be told apart by UserState.
        Me.SaveDuplicateParticipantAsync(userId, participantId, cardNumber, duplicateCardNumber, stateId, stateWicId, displayFullName, duplicateDate, dataSourceId, Nothing)
    End Sub

    '<remarks/>
    Public Overloads Sub SaveDuplicateParticipantAsync(ByVal userId As String, ByVal participantId As String, ByVal cardNumber As String, ByVal duplicateCardNumber As String, ByVal stateId As Integer, ByVal stateWicId As String, ByVal displayFullName As String, ByVal duplicateDate As String, ByVal dataSourceId As String, ByVal userState As Object)
        ' Element names on the wire come from the parameters of the blocking
        ' SaveDuplicateParticipant function, which InvokeAsync finds through the operation name
        ' string. This Sub's parameter names play no part, but its array order must still match
        ' that function's parameter order.
        Me.InvokeAsync("SaveDuplicateParticipant", New Object() {userId, participantId, cardNumber, duplicateCardNumber, stateId, stateWicId, displayFullName, duplicateDate, dataSourceId}, Me.SaveDuplicateParticipantOperationCompleted, userState)
    End Sub

    '<remarks/>
    Public Event SaveDuplicateParticipantCompleted As SaveDuplicateParticipantCompletedEventHandler

    '<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://participantservices.example/ParticipantServices/Participant/GetDuplicateParticipantsByStateWicID", RequestNamespace:="http://participantservices.example/ParticipantServices/Participant", ResponseNamespace:="http://participantservices.example/ParticipantServices/Participant", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetDuplicateParticipantsByStateWicID(ByVal localAgencyId As Integer, ByVal stateId As Integer, ByVal stateWicId As String, ByVal participantId As String) As String
        ' Takes one more argument than GetPotentialDuplicateParticipantsByStateWicIDs
        ' (participantId) and targets a different operation. The two name strings differ only in a
        ' trailing "s" and the extra parameter, so swapping them compiles but calls the other
        ' service method.
        Dim results() As Object = Me.Invoke("GetDuplicateParticipantsByStateWicID", New Object() {localAgencyId, stateId, stateWicId, participantId})
        ' Index 0 is the sole reply value. A reply with no return element would make the cast see
        ' Nothing rather than fail.
        Return CType(results(0), String)
    End Function

    '<remarks/>
    Public Overloads Sub GetDuplicateParticipantsByStateWicIDAsync(ByVal localAgencyId As Integer, ByVal stateId As Integer, ByVal stateWicId As String, ByVal participantId As String)
        ' Passes Nothing as userState; this overload exists so callers that do not track
        ' concurrent requests can omit the argument.
        Me.GetDuplicateParticipantsByStateWicIDAsync(localAgencyId, stateId, stateWicId, participantId, Nothing)
    End Sub

    '<remarks/>
    Public Overloads Sub GetDuplicateParticipantsByStateWicIDAsync(ByVal localAgencyId As Integer, ByVal stateId As Integer, ByVal stateWicId As String, ByVal participantId As String, ByVal userState As Object)
        ' Sends the same four values as the blocking form. The completion callback receives the
        ' reply together with the userState supplied here.
        Me.InvokeAsync("GetDuplicateParticipantsByStateWicID", New Object() {localAgencyId, stateId, stateWicId, participantId}, Me.GetDuplicateParticipantsByStateWicIDOperationCompleted, userState)
    End Sub

    '<remarks/>
    Public Event GetDuplicateParticipantsByStateWicIDCompleted As GetDuplicateParticipantsByStateWicIDCompletedEventHandler

    '<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://participantservices.example/ParticipantServices/Participant/GetInitialContactsReportData", RequestNamespace:="http://participantservices.example/ParticipantServices/Participant", ResponseNamespace:="http://participantservices.example/ParticipantServices/Participant", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetInitialContactsReportData(ByVal agencyId As Int32, ByVal breastfeeding As String, ByVal referralSourceId As String, ByVal participantTypeId As String, ByVal organizationId As String, ByVal ahead As String, ByVal combination As String, ByVal comparison As String) As String
        ' agencyId is sent as an integer and the seven filters as strings, passed through
        ' unchanged; how empty or Nothing filters are treated is decided by the service. The reply
        ' is indexed inline, so a failure inside Invoke propagates before (0) is evaluated.
        Return CStr(Me.Invoke("GetInitialContactsReportData", New Object() {agencyId, breastfeeding, referralSourceId, participantTypeId, organizationId, ahead, combination, comparison})(0))
    End Function

    '<remarks/>
    Public Sub GetInitialContactsReportDataAsync(ByVal agencyid As Int32, ByVal breastfeeding As String, ByVal referralSourceId As String, ByVal participantTypeId As String, ByVal organizationId As String, ByVal ahead As String, ByVal combination As String, ByVal comparison As String)
        ' This Sub spells its first parameter agencyid, but that name never reaches the wire.
        ' InvokeAsync serializes against the blocking function's signature, where the element is
        ' agencyId. The completion is routed to the private handler below instead of a
        ' userState-aware overload.
        Me.InvokeAsync("GetInitialContactsReportData", New Object() {agencyid, breastfeeding, referralSourceId, participantTypeId, organizationId, ahead, combination, comparison}, AddressOf Me.OnGetInitialContactsReportDataInvokeCompleted)
    End Sub

    ''' <summary>
    ''' Completion handler for the initial-contacts report call. It runs on the captured
    ''' synchronization context once the reply, error or cancellation is known.
    ''' </summary>
    Private Sub OnGetInitialContactsReportDataInvokeCompleted(ByVal arg As Object)
        ' The callback argument is an InvokeCompletedEventArgs typed as Object, so it is cast
        ' before its fields can be read.
        Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
        ' Wraps the completion in GetInitialContactsReportDataCompletedEventArgs so subscribers
        ' get a String Result. Because no userState overload exists for this operation, UserState
        ' is Nothing here.
        RaiseEvent GetInitialContactsReportDataCompleted(Me, New GetInitialContactsReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
    End Sub

    '<remarks/>
    Public Event GetInitialContactsReportDataCompleted As GetInitialContactsReportDataCompletedEventHandler

    '<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://participantservices.example/ParticipantServices/Participant/GetBreastfeedingInitiationReportData", RequestNamespace:="http://participantservices.example/ParticipantServices/Participant", ResponseNamespace:="http://participantservices.example/ParticipantServices/Participant", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetBreastfeedingInitiationReportData(ByVal agencyId As Int32, ByVal fromDate As String, ByVal toDate As String) As String
        ' fromDate and toDate are strings, so the caller chooses the date format. Nothing here
        ' checks that either parses or that fromDate comes before toDate; a reversed range is sent
        ' as given.
        Return CStr(Me.Invoke("GetBreastfeedingInitiationReportData", New Object() {agencyId, fromDate, toDate})(0))
    End Function

    '<remarks/>
    Public Sub GetBreastfeedingInitiationReportDataAsync(ByVal agencyid As Int32, ByVal fromDate As String, ByVal toDate As String)
        ' Like the other report calls in this class, this async form has no userState parameter.
        ' The completion goes to the private handler below, which raises the matching event.
        Me.InvokeAsync("GetBreastfeedingInitiationReportData", New Object() {agencyid, fromDate, toDate}, AddressOf Me.OnGetBreastfeedingInitiationReportDataInvokeCompleted)
    End Sub

    ''' <summary>
    ''' Receives the completion of the breastfeeding initiation report request on the
    ''' synchronization context captured when the call began.
    ''' </summary>
    Private Sub OnGetBreastfeedingInitiationReportDataInvokeCompleted(ByVal arg As Object)
        ' Casts the Object argument to the InvokeCompletedEventArgs that InvokeAsync supplies, so
        ' Results, Error and Cancelled can be forwarded.
        Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
        ' Subscribers must check Error and Cancelled before reading Result, because Result
        ' rethrows a failure instead of returning Nothing.
        RaiseEvent GetBreastfeedingInitiationReportDataCompleted(Me, New GetBreastfeedingInitiationReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
    End Sub

    '<remarks/>
    Public Event GetBreastfeedingInitiationReportDataCompleted As GetBreastfeedingInitiationReportDataCompletedEventHandler

    '<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://participantservices.example/ParticipantServices/Participant/GetNutritionAssessmentMismatchesCertification", RequestNamespace:="http://participantservices.example/ParticipantServices/Participant", ResponseNamespace:="http://participantservices.example/ParticipantServices/Participant", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetNutritionAssessmentMismatchesCertification(ByVal localAgencies As String, ByVal fromDate As String, ByVal toDate As String) As String
        ' localAgencies is one string, not a list. Any separator used to name several agencies
        ' must be one the service understands, because this layer sends the text verbatim.
        Dim results() As Object = Me.Invoke("GetNutritionAssessmentMismatchesCertification", New Object() {localAgencies, fromDate, toDate})
        ' The reply string is returned unparsed, so decoding is left to the caller.
        Return CType(results(0), String)
    End Function

    '<remarks/>
    Public Overloads Sub GetNutritionAssessmentMismatchesCertificationAsync(ByVal localAgencies As String, ByVal fromDate As String, ByVal toDate As String)
        ' Forwards with Nothing as userState.
        Me.GetNutritionAssessmentMismatchesCertificationAsync(localAgencies, fromDate, toDate, Nothing)
    End Sub

    '<remarks/>
    Public Overloads Sub GetNutritionAssessmentMismatchesCertificationAsync(ByVal localAgencies As String, ByVal fromDate As String, ByVal toDate As String, ByVal userState As Object)
        ' Sends the agencies string and both date strings unchanged; the completion carries the
        ' userState given here.
        Me.InvokeAsync("GetNutritionAssessmentMismatchesCertification", New Object() {localAgencies, fromDate, toDate}, Me.GetNutritionAssessmentMismatchesCertificationOperationCompleted, userState)
    End Sub

    '<remarks/>
    Public Event GetNutritionAssessmentMismatchesCertificationCompleted As GetNutritionAssessmentMismatchesCertificationCompletedEventHandler

    '<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://participantservices.example/ParticipantServices/Participant/GetAllWaitingListProfiles", RequestNamespace:="http://participantservices.example/ParticipantServices/Participant", ResponseNamespace:="http://participantservices.example/ParticipantServices/Participant", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetAllWaitingListProfiles(ByVal localAgencyId As Int32) As String
        ' A single integer argument. The reply is indexed and cast inline, and any SoapException
        ' from Invoke reaches the caller unchanged.
        Return CType(Me.Invoke("GetAllWaitingListProfiles", New Object() {localAgencyId})(0), String)
    End Function

    '<remarks/>
    Public Overloads Sub GetAllWaitingListProfilesAsync(ByVal localAgencyId As Int32)
        ' Forwards with a Nothing userState. Int32 here and Integer in the target overload are the
        ' same type, so this call binds to the two-argument overload.
        Me.GetAllWaitingListProfilesAsync(localAgencyId, Nothing)
    End Sub

    '<remarks/>
    Public Overloads Sub GetAllWaitingListProfilesAsync(ByVal localAgencyId As Integer, ByVal userState As Object)
        ' The one-element array matches the blocking function's single localAgencyId parameter,
        ' which supplies the element name on the wire.
        Me.InvokeAsync("GetAllWaitingListProfiles", New Object() {localAgencyId}, Me.GetAllWaitingListProfilesOperationCompleted, userState)
    End Sub

    '<remarks/>
    Public Event GetAllWaitingListProfilesCompleted As GetAllWaitingListProfilesCompletedEventHandler

    '<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://participantservices.example/ParticipantServices/Participant/GetPriorityWICStatusReferences", RequestNamespace:="http://participantservices.example/ParticipantServices/Participant", ResponseNamespace:="http://participantservices.example/ParticipantServices/Participant", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetPriorityWICStatusReferences() As System.Data.DataSet
        ' New Object(-1) {} is an empty array: Visual Basic array bounds give the last index, and
        ' -1 leaves no slots. The operation takes no arguments, but Invoke still needs an array.
        ' Reply element 0 is rebuilt into a System.Data.DataSet.
        Return CType(Me.Invoke("GetPriorityWICStatusReferences", New Object(-1) {})(0), System.Data.DataSet)
    End Function

    '<remarks/>
    Public Overloads Sub GetPriorityWICStatusReferencesAsync()
        ' Forwards with a Nothing userState.
        Me.GetPriorityWICStatusReferencesAsync(Nothing)
    End Sub

    '<remarks/>
    Public Overloads Sub GetPriorityWICStatusReferencesAsync(ByVal userState As Object)
        ' An empty argument array again, because the operation has no parameters. The completion's
        ' Result is a DataSet rather than a string.
        Me.InvokeAsync("GetPriorityWICStatusReferences", New Object(-1) {}, Me.GetPriorityWICStatusReferencesOperationCompleted, userState)
    End Sub

    '<remarks/>
    Public Event GetPriorityWICStatusReferencesCompleted As GetPriorityWICStatusReferencesCompletedEventHandler

    '<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://participantservices.example/ParticipantServices/Participant/UpdateWLEligibilityProfile", RequestNamespace:="http://participantservices.example/ParticipantServices/Participant", ResponseNamespace:="http://participantservices.example/ParticipantServices/Participant", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function UpdateWLEligibilityProfile(ByVal waitingListID As Integer, ByVal householdName As String, ByVal leadFriendPhoneNumber As String, ByVal certificationPeriodIssueDate As String, ByVal certificationPeriodExpirationDate As String, ByVal innerCityStateCode As String, ByVal organizationID As Integer, ByVal priorityLevelId As Integer, ByVal childCurrentWICStatusCode As Integer, ByVal infantCurrentWICStatusCode As Integer, ByVal livingOutsideStateOfMnStatusCode As Integer) As String
        ' Eleven values in fixed order. organizationID, priorityLevelId and the three status codes
        ' are integers, and the two certification dates are strings sent verbatim. Several
        ' adjacent parameters share a type, so swapping two at a call site compiles cleanly and
        ' sends values under the wrong element names.
        Dim results() As Object = Me.Invoke("UpdateWLEligibilityProfile", New Object() {waitingListID, householdName, leadFriendPhoneNumber, certificationPeriodIssueDate, certificationPeriodExpirationDate, innerCityStateCode, organizationID, priorityLevelId, childCurrentWICStatusCode, infantCurrentWICStatusCode, livingOutsideStateOfMnStatusCode})
        ' Returns the service's String reply; success is not inferred here, only faults surface,
        ' as exceptions.
        Return CType(results(0), String)
    End Function

    '<remarks/>
    Public Overloads Sub UpdateWLEligibilityProfileAsync(ByVal waitingListID As Integer, ByVal householdName As String, ByVal leadFriendPhoneNumber As String, ByVal certificationPeriodIssueDate As String, ByVal certificationPeriodExpirationDate As String, ByVal innerCityStateCode As String, ByVal organizationID As Integer, ByVal priorityLevelId As Integer, ByVal childCurrentWICStatusCode As Integer, ByVal infantCurrentWICStatusCode As Integer, ByVal livingOutsideStateOfMnStatusCode As Integer)
        ' Forwards all eleven values with a Nothing userState.
        Me.UpdateWLEligibilityProfileAsync(waitingListID, householdName, leadFriendPhoneNumber, certificationPeriodIssueDate, certificationPeriodExpirationDate, innerCityStateCode, organizationID, priorityLevelId, childCurrentWICStatusCode, infantCurrentWICStatusCode, livingOutsideStateOfMnStatusCode, Nothing)
    End Sub

    '<remarks/>
    Public Overloads Sub UpdateWLEligibilityProfileAsync(ByVal waitingListID As Integer, ByVal householdName As String, ByVal leadFriendPhoneNumber As String, ByVal certificationPeriodIssueDate As String, ByVal certificationPeriodExpirationDate As String, ByVal innerCityStateCode As String, ByVal organizationID As Integer, ByVal priorityLevelId As Integer, ByVal childCurrentWICStatusCode As Integer, ByVal infantCurrentWICStatusCode As Integer, ByVal livingOutsideStateOfMnStatusCode As Integer, ByVal userState As Object)
        ' Uses the same eleven-element order as the blocking function. A change to one list must
        ' be made to all three members of this operation.
        Me.InvokeAsync("UpdateWLEligibilityProfile", New Object() {waitingListID, householdName, leadFriendPhoneNumber, certificationPeriodIssueDate, certificationPeriodExpirationDate, innerCityStateCode, organizationID, priorityLevelId, childCurrentWICStatusCode, infantCurrentWICStatusCode, livingOutsideStateOfMnStatusCode}, Me.UpdateWLEligibilityProfileOperationCompleted, userState)
    End Sub

    '<remarks/>
    Public Event UpdateWLEligibilityProfileCompleted As UpdateWLEligibilityProfileCompletedEventHandler

    '<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://participantservices.example/ParticipantServices/Participant/SurveyItemIsInUse", RequestNamespace:="http://participantservices.example/ParticipantServices/Participant", ResponseNamespace:="http://participantservices.example/ParticipantServices/Participant", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function SurveyItemIsInUse(ByVal itemKeys As String, ByVal itemValue As String, ByVal itemConfigurationTable As String, ByVal removeSelectedItem As Boolean, ByVal useWhereClause As Boolean, ByVal whereClause As String) As String
        ' whereClause is sent as raw text and useWhereClause as a separate Boolean. This side does
        ' not check that the flag and the text agree; both are transmitted whatever their values.
        Dim results() As Object = Me.Invoke("SurveyItemIsInUse", New Object() {itemKeys, itemValue, itemConfigurationTable, removeSelectedItem, useWhereClause, whereClause})
        ' The in-use answer comes back as a String, not a Boolean, so callers interpret it
        ' themselves.
        Return CType(results(0), String)
    End Function

    '<remarks/>
    Public Overloads Sub SurveyItemIsInUseAsync(ByVal itemKeys As String, ByVal itemValue As String, ByVal itemConfigurationTable As String, ByVal removeSelectedItem As Boolean, ByVal useWhereClause As Boolean, ByVal whereClause As String)
        ' Forwards with a Nothing userState.
        Me.SurveyItemIsInUseAsync(itemKeys, itemValue, itemConfigurationTable, removeSelectedItem, useWhereClause, whereClause, Nothing)
    End Sub

    '<remarks/>
    Public Overloads Sub SurveyItemIsInUseAsync(ByVal itemKeys As String, ByVal itemValue As String, ByVal itemConfigurationTable As String, ByVal removeSelectedItem As Boolean, ByVal useWhereClause As Boolean, ByVal whereClause As String, ByVal userState As Object)
        ' Passes the six values, including both Booleans, in the blocking function's order.
        Me.InvokeAsync("SurveyItemIsInUse", New Object() {itemKeys, itemValue, itemConfigurationTable, removeSelectedItem, useWhereClause, whereClause}, Me.SurveyItemIsInUseOperationCompleted, userState)
    End Sub

    '<remarks/>
    Public Event SurveyItemIsInUseCompleted As SurveyItemIsInUseCompletedEventHandler

    '<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://participantservices.example/ParticipantServices/Participant/UpdateRiskFactorCategories", RequestNamespace:="http://participantservices.example/ParticipantServices/Participant", ResponseNamespace:="http://participantservices.example/ParticipantServices/Participant", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function UpdateRiskFactorCategories(ByVal categoryKeys As String, ByVal categoryDetailCaption As String, ByVal applyToMother As Boolean, ByVal applyToFatherChildInfant As Boolean) As String
        ' applyToMother and applyToFatherChildInfant are independent Booleans serialized as true
        ' or false. Both may be true or both false in one call; nothing here rejects either
        ' combination.
        Dim results() As Object = Me.Invoke("UpdateRiskFactorCategories", New Object() {categoryKeys, categoryDetailCaption, applyToMother, applyToFatherChildInfant})
        ' Element 0 of the reply is returned as a String.
        Return CType(results(0), String)
    End Function

    '<remarks/>
    Public Overloads Sub UpdateRiskFactorCategoriesAsync(ByVal categoryKeys As String, ByVal categoryDetailCaption As String, ByVal applyToMother As Boolean, ByVal applyToFatherChildInfant As Boolean)
        ' Forwards with a Nothing userState.
        Me.UpdateRiskFactorCategoriesAsync(categoryKeys, categoryDetailCaption, applyToMother, applyToFatherChildInfant, Nothing)
    End Sub

    '<remarks/>
    Public Overloads Sub UpdateRiskFactorCategoriesAsync(ByVal categoryKeys As String, ByVal categoryDetailCaption As String, ByVal applyToMother As Boolean, ByVal applyToFatherChildInfant As Boolean, ByVal userState As Object)
        ' Same four values and order as the blocking form, with the caller's userState attached to
        ' the completion.
        Me.InvokeAsync("UpdateRiskFactorCategories", New Object() {categoryKeys, categoryDetailCaption, applyToMother, applyToFatherChildInfant}, Me.UpdateRiskFactorCategoriesOperationCompleted, userState)
    End Sub

    '<remarks/>
    Public Event UpdateRiskFactorCategoriesCompleted As UpdateRiskFactorCategoriesCompletedEventHandler

    '<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://participantservices.example/ParticipantServices/Participant/IsEBTHouseholdAccountStatusActive", RequestNamespace:="http://participantservices.example/ParticipantServices/Participant", ResponseNamespace:="http://participantservices.example/ParticipantServices/Participant", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function IsEBTHouseholdAccountStatusActive(ByVal householdId As String) As String
        ' Although the name asks a yes-or-no question, the reply is typed String and no conversion
        ' to Boolean happens here. Callers must compare the text themselves.
        Dim results() As Object = Me.Invoke("IsEBTHouseholdAccountStatusActive", New Object() {householdId})
        ' A missing reply value would reach the caller as Nothing rather than False.
        Return CType(results(0), String)
    End Function

    '<remarks/>
    Public Overloads Sub IsEBTHouseholdAccountStatusActiveAsync(ByVal householdId As String)
        ' Forwards with a Nothing userState.
        Me.IsEBTHouseholdAccountStatusActiveAsync(householdId, Nothing)
    End Sub

    '<remarks/>
    Public Overloads Sub IsEBTHouseholdAccountStatusActiveAsync(ByVal householdId As String, ByVal userState As Object)
        ' householdId is sent as a string; the single-element array matches the one parameter.
        Me.InvokeAsync("IsEBTHouseholdAccountStatusActive", New Object() {householdId}, Me.IsEBTHouseholdAccountStatusActiveOperationCompleted, userState)
    End Sub

    '<remarks/>
    Public Event IsEBTHouseholdAccountStatusActiveCompleted As IsEBTHouseholdAccountStatusActiveCompletedEventHandler

    '<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://participantservices.example/ParticipantServices/Participant/SetEBTHouseholdAccountStatusActive", RequestNamespace:="http://participantservices.example/ParticipantServices/Participant", ResponseNamespace:="http://participantservices.example/ParticipantServices/Participant", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function SetEBTHouseholdAccountStatusActive(ByVal householdId As String, ByVal activeInd As Boolean) As String
        ' activeInd is a Boolean and travels as true or false, so the same operation both sets and
        ' clears the status. The reply is a String, not the new state.
        Dim results() As Object = Me.Invoke("SetEBTHouseholdAccountStatusActive", New Object() {householdId, activeInd})
        ' Returns the reply text as received.
        Return CType(results(0), String)
    End Function

    '<remarks/>
    Public Overloads Sub SetEBTHouseholdAccountStatusActiveAsync(ByVal householdId As String, ByVal activeInd As Boolean)
        ' Forwards with a Nothing userState.
        Me.SetEBTHouseholdAccountStatusActiveAsync(householdId, activeInd, Nothing)
    End Sub

    '<remarks/>
    Public Overloads Sub SetEBTHouseholdAccountStatusActiveAsync(ByVal householdId As String, ByVal activeInd As Boolean, ByVal userState As Object)
        ' Sends householdId and activeInd in the blocking function's order.
        Me.InvokeAsync("SetEBTHouseholdAccountStatusActive", New Object() {householdId, activeInd}, Me.SetEBTHouseholdAccountStatusActiveOperationCompleted, userState)
    End Sub

    '<remarks/>
    Public Event SetEBTHouseholdAccountStatusActiveCompleted As SetEBTHouseholdAccountStatusActiveCompletedEventHandler

    '<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://participantservices.example/ParticipantServices/Participant/GetParticipantsForBatchPreprocess", RequestNamespace:="http://participantservices.example/ParticipantServices/Participant", ResponseNamespace:="http://participantservices.example/ParticipantServices/Participant", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetParticipantsForBatchPreprocess(ByVal batchId As String) As String
        ' A separate operation from GetParticipantsForBatch even though both take only batchId;
        ' the name string alone decides which one the service runs.
        Dim results() As Object = Me.Invoke("GetParticipantsForBatchPreprocess", New Object() {batchId})
        ' Returns the reply string without inspecting it.
        Return CType(results(0), String)
    End Function

    '<remarks/>
    Public Overloads Sub GetParticipantsForBatchPreprocessAsync(ByVal batchId As String)
        ' Forwards with a Nothing userState.
        Me.GetParticipantsForBatchPreprocessAsync(batchId, Nothing)
    End Sub

    '<remarks/>
    Public Overloads Sub GetParticipantsForBatchPreprocessAsync(ByVal batchId As String, ByVal userState As Object)
        ' One-element array; batchId is sent as a string.
        Me.InvokeAsync("GetParticipantsForBatchPreprocess", New Object() {batchId}, Me.GetParticipantsForBatchPreprocessOperationCompleted, userState)
    End Sub

    '<remarks/>
    Public Event GetParticipantsForBatchPreprocessCompleted As GetParticipantsForBatchPreprocessCompletedEventHandler

    '<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://participantservices.example/ParticipantServices/Participant/GetParticipantsForBatch", RequestNamespace:="http://participantservices.example/ParticipantServices/Participant", ResponseNamespace:="http://participantservices.example/ParticipantServices/Participant", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetParticipantsForBatch(ByVal batchId As String) As String
        ' Same single batchId argument as GetParticipantsForBatchPreprocess but a different
        ' operation. Nothing in this class makes one call wait for the other; each is an
        ' independent request.
        Dim results() As Object = Me.Invoke("GetParticipantsForBatch", New Object() {batchId})
        Return CType(results(0), String)
    End Function

    '<remarks/>
    Public Overloads Sub GetParticipantsForBatchAsync(ByVal batchId As String)
        ' Forwards with a Nothing userState.
        Me.GetParticipantsForBatchAsync(batchId, Nothing)
    End Sub

    '<remarks/>
    Public Overloads Sub GetParticipantsForBatchAsync(ByVal batchId As String, ByVal userState As Object)
        ' Completion reaches the caller through the GetParticipantsForBatchCompleted event, keyed
        ' by the userState passed here.
        Me.InvokeAsync("GetParticipantsForBatch", New Object() {batchId}, Me.GetParticipantsForBatchOperationCompleted, userState)
    End Sub

    '<remarks/>
    Public Event GetParticipantsForBatchCompleted As GetParticipantsForBatchCompletedEventHandler

    '<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://participantservices.example/ParticipantServices/Participant/GetMailCitiesByLocation", RequestNamespace:="http://participantservices.example/ParticipantServices/Participant", ResponseNamespace:="http://participantservices.example/ParticipantServices/Participant", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetMailCitiesByLocation(ByVal countyCode As Integer, ByVal participantTypeId As Integer, ByVal localAgencyId As Integer) As System.Data.DataSet
        ' All three arguments are Integer; countyCode here is numeric, whereas the list-item
        ' operations below send countyCode as a String. Reply element 0 is rebuilt into a DataSet.
        Return CType(Me.Invoke("GetMailCitiesByLocation", New Object() {countyCode, participantTypeId, localAgencyId})(0), System.Data.DataSet)
    End Function

    '<remarks/>
    Public Overloads Sub GetMailCitiesByLocationAsync(ByVal countyCode As Integer, ByVal participantTypeId As Integer, ByVal localAgencyId As Integer)
        ' Forwards with a Nothing userState.
        Me.GetMailCitiesByLocationAsync(countyCode, participantTypeId, localAgencyId, Nothing)
    End Sub

    '<remarks/>
    Public Overloads Sub GetMailCitiesByLocationAsync(ByVal countyCode As Integer, ByVal participantTypeId As Integer, ByVal localAgencyId As Integer, ByVal userState As Object)
        ' Sends the three integers in the blocking function's order; the completion's Result is a
        ' DataSet.
        Me.InvokeAsync("GetMailCitiesByLocation", New Object() {countyCode, participantTypeId, localAgencyId}, Me.GetMailCitiesByLocationOperationCompleted, userState)
    End Sub

    '<remarks/>
    Public Event GetMailCitiesByLocationCompleted As GetMailCitiesByLocationCompletedEventHandler

    '<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://participantservices.example/ParticipantServices/Participant/SetParticipantsToBatch", RequestNamespace:="http://participantservices.example/ParticipantServices/Participant", ResponseNamespace:="http://participantservices.example/ParticipantServices/Participant", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function SetParticipantsToBatch(ByVal batchId As String, ByVal userId As String) As String
        ' batchId comes before userId. The element names come from the parameter names, so the
        ' order must stay in step with the signature.
        Dim results() As Object = Me.Invoke("SetParticipantsToBatch", New Object() {batchId, userId})
        ' Returns the reply string unchanged.
        Return CType(results(0), String)
    End Function

    '<remarks/>
    Public Overloads Sub SetParticipantsToBatchAsync(ByVal batchId As String, ByVal userId As String)
        ' Forwards with a Nothing userState.
        Me.SetParticipantsToBatchAsync(batchId, userId, Nothing)
    End Sub

    '<remarks/>
    Public Overloads Sub SetParticipantsToBatchAsync(ByVal batchId As String, ByVal userId As String, ByVal userState As Object)
        ' Keeps batchId first and userId second, as in the blocking form.
        Me.InvokeAsync("SetParticipantsToBatch", New Object() {batchId, userId}, Me.SetParticipantsToBatchOperationCompleted, userState)
    End Sub

    '<remarks/>
    Public Event SetParticipantsToBatchCompleted As SetParticipantsToBatchCompletedEventHandler

    '<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://participantservices.example/ParticipantServices/Participant/UpdateParticipantForBatch", RequestNamespace:="http://participantservices.example/ParticipantServices/Participant", ResponseNamespace:="http://participantservices.example/ParticipantServices/Participant", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function UpdateParticipantForBatch(ByVal participantId As String) As String
        ' Takes only participantId, with no batch identifier. Whatever batch the service applies
        ' is not chosen by this call.
        Dim results() As Object = Me.Invoke("UpdateParticipantForBatch", New Object() {participantId})
        Return CType(results(0), String)
    End Function

    '<remarks/>
    Public Overloads Sub UpdateParticipantForBatchAsync(ByVal participantId As String)
        ' Forwards with a Nothing userState.
        Me.UpdateParticipantForBatchAsync(participantId, Nothing)
    End Sub

    '<remarks/>
    Public Overloads Sub UpdateParticipantForBatchAsync(ByVal participantId As String, ByVal userState As Object)
        ' One-element array carrying participantId.
        Me.InvokeAsync("UpdateParticipantForBatch", New Object() {participantId}, Me.UpdateParticipantForBatchOperationCompleted, userState)
    End Sub

    '<remarks/>
    Public Event UpdateParticipantForBatchCompleted As UpdateParticipantForBatchCompletedEventHandler

    '<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://participantservices.example/ParticipantServices/Participant/DeleteParticipantForBatch", RequestNamespace:="http://participantservices.example/ParticipantServices/Participant", ResponseNamespace:="http://participantservices.example/ParticipantServices/Participant", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function DeleteParticipantForBatch(ByVal participantId As String, ByVal batchId As String) As String
        ' participantId comes first and batchId second, the reverse of the batch-first order in
        ' SetParticipantsToBatch. Both are strings, so a swapped call site compiles silently.
        Dim results() As Object = Me.Invoke("DeleteParticipantForBatch", New Object() {participantId, batchId})
        Return CType(results(0), String)
    End Function

    '<remarks/>
    Public Overloads Sub DeleteParticipantForBatchAsync(ByVal participantId As String, ByVal batchId As String)
        ' Forwards with a Nothing userState.
        Me.DeleteParticipantForBatchAsync(participantId, batchId, Nothing)
    End Sub

    '<remarks/>
    Public Overloads Sub DeleteParticipantForBatchAsync(ByVal participantId As String, ByVal batchId As String, ByVal userState As Object)
        ' Preserves the participant-then-batch order of the blocking function.
        Me.InvokeAsync("DeleteParticipantForBatch", New Object() {participantId, batchId}, Me.DeleteParticipantForBatchOperationCompleted, userState)
    End Sub

    '<remarks/>
    Public Event DeleteParticipantForBatchCompleted As DeleteParticipantForBatchCompletedEventHandler

    '<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://participantservices.example/ParticipantServices/Participant/UnlockBatch", RequestNamespace:="http://participantservices.example/ParticipantServices/Participant", ResponseNamespace:="http://participantservices.example/ParticipantServices/Participant", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function UnlockBatch(ByVal batchId As String) As String
        ' Each batch call in this class is a separate request, and no order between locking,
        ' updating and unlocking is enforced here. Callers must sequence them themselves.
        Dim results() As Object = Me.Invoke("UnlockBatch", New Object() {batchId})
        Return CType(results(0), String)
    End Function

    '<remarks/>
    Public Overloads Sub UnlockBatchAsync(ByVal batchId As String)
        ' Forwards with a Nothing userState.
        Me.UnlockBatchAsync(batchId, Nothing)
    End Sub

    '<remarks/>
    Public Overloads Sub UnlockBatchAsync(ByVal batchId As String, ByVal userState As Object)
        ' Sends batchId alone; the reply is delivered through UnlockBatchCompleted.
        Me.InvokeAsync("UnlockBatch", New Object() {batchId}, Me.UnlockBatchOperationCompleted, userState)
    End Sub

    '<remarks/>
    Public Event UnlockBatchCompleted As UnlockBatchCompletedEventHandler

    '<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://participantservices.example/ParticipantServices/Participant/DeleteBatchMemberImage", RequestNamespace:="http://participantservices.example/ParticipantServices/Participant", ResponseNamespace:="http://participantservices.example/ParticipantServices/Participant", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function DeleteBatchMemberImage(ByVal batchId As String) As String
        ' Despite the singular name, the only argument is batchId, so the call is scoped to a
        ' batch rather than a participant.
        Dim results() As Object = Me.Invoke("DeleteBatchMemberImage", New Object() {batchId})
        Return CType(results(0), String)
    End Function

    '<remarks/>
    Public Overloads Sub DeleteBatchMemberImageAsync(ByVal batchId As String)
        ' Forwards with a Nothing userState.
        Me.DeleteBatchMemberImageAsync(batchId, Nothing)
    End Sub

    '<remarks/>
    Public Overloads Sub DeleteBatchMemberImageAsync(ByVal batchId As String, ByVal userState As Object)
        ' One-element array carrying batchId.
        Me.InvokeAsync("DeleteBatchMemberImage", New Object() {batchId}, Me.DeleteBatchMemberImageOperationCompleted, userState)
    End Sub

    '<remarks/>
    Public Event DeleteBatchMemberImageCompleted As DeleteBatchMemberImageCompletedEventHandler

    '<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://participantservices.example/ParticipantServices/Participant/LockHouseholdsForBatch", RequestNamespace:="http://participantservices.example/ParticipantServices/Participant", ResponseNamespace:="http://participantservices.example/ParticipantServices/Participant", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function LockHouseholdsForBatch(ByVal batchId As String) As String
        ' Takes batchId only and returns the service's String reply. Locking and later unlocking
        ' are separate calls with no link kept on this side.
        Dim results() As Object = Me.Invoke("LockHouseholdsForBatch", New Object() {batchId})
        Return CType(results(0), String)
    End Function

    '<remarks/>
    Public Overloads Sub LockHouseholdsForBatchAsync(ByVal batchId As String)
        ' Forwards with a Nothing userState.
        Me.LockHouseholdsForBatchAsync(batchId, Nothing)
    End Sub

    '<remarks/>
    Public Overloads Sub LockHouseholdsForBatchAsync(ByVal batchId As String, ByVal userState As Object)
        ' One-element array carrying batchId.
        Me.InvokeAsync("LockHouseholdsForBatch", New Object() {batchId}, Me.LockHouseholdsForBatchOperationCompleted, userState)
    End Sub

    '<remarks/>
    Public Event LockHouseholdsForBatchCompleted As LockHouseholdsForBatchCompletedEventHandler

    '<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://participantservices.example/ParticipantServices/Participant/EBTResetPin", RequestNamespace:="http://participantservices.example/ParticipantServices/Participant", ResponseNamespace:="http://participantservices.example/ParticipantServices/Participant", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function EBTResetPin(ByVal participantID As String) As String
        ' The parameter is spelled participantID with a capital D, and that spelling becomes the
        ' request element name. XML names are case-sensitive, so it must match what the service
        ' expects.
        Dim results() As Object = Me.Invoke("EBTResetPin", New Object() {participantID})
        Return CType(results(0), String)
    End Function

    '<remarks/>
    Public Overloads Sub EBTResetPinAsync(ByVal participantID As String)
        ' Forwards with a Nothing userState.
        Me.EBTResetPinAsync(participantID, Nothing)
    End Sub

    '<remarks/>
    Public Overloads Sub EBTResetPinAsync(ByVal participantID As String, ByVal userState As Object)
        ' Sends participantID; the reply string arrives through EBTResetPinCompleted.
        Me.InvokeAsync("EBTResetPin", New Object() {participantID}, Me.EBTResetPinOperationCompleted, userState)
    End Sub

    '<remarks/>
    Public Event EBTResetPinCompleted As EBTResetPinCompletedEventHandler

    '<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://participantservices.example/ParticipantServices/Participant/GetClinicCaseLoad", RequestNamespace:="http://participantservices.example/ParticipantServices/Participant", ResponseNamespace:="http://participantservices.example/ParticipantServices/Participant", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetClinicCaseLoad(ByVal localAgencyId As Int32) As String
        ' A single Int32 argument, with the reply indexed and cast inline.
        Return CType(Me.Invoke("GetClinicCaseLoad", New Object() {localAgencyId})(0), String)
    End Function

    '<remarks/>
    Public Overloads Sub GetClinicCaseLoadAsync(ByVal localAgencyId As Int32)
        ' Forwards with a Nothing userState; Int32 is written here in place of Integer, but the
        ' types are identical.
        Me.GetClinicCaseLoadAsync(localAgencyId, Nothing)
    End Sub

    '<remarks/>
    Public Overloads Sub GetClinicCaseLoadAsync(ByVal localAgencyId As Int32, ByVal userState As Object)
        ' One-element array carrying localAgencyId.
        Me.InvokeAsync("GetClinicCaseLoad", New Object() {localAgencyId}, Me.GetClinicCaseLoadOperationCompleted, userState)
    End Sub

    '<remarks/>
    Public Event GetClinicCaseLoadCompleted As GetClinicCaseLoadCompletedEventHandler

    '<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://participantservices.example/ParticipantServices/Participant/SaveClinicCaseLoad", RequestNamespace:="http://participantservices.example/ParticipantServices/Participant", ResponseNamespace:="http://participantservices.example/ParticipantServices/Participant", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function SaveClinicCaseLoad(ByVal participantId As String, ByVal clinicCaseLoadDate As String, ByVal personCode As Integer, ByVal categoryCode As Integer, ByVal personId As String, ByVal problemID As String, ByVal category As Integer, ByVal familyProfileRecord As Integer, ByVal priority As Integer, ByVal interventionId As String) As Object
        ' Only this blocking call maps faults. The Try wraps Invoke so that a SoapException from
        ' the server can be inspected before it leaves the method.
        Try
            ' Ten values. personCode, categoryCode, category, familyProfileRecord and priority are
            ' integers; the rest, including the date, are strings sent verbatim.
            Dim results() As Object = Me.Invoke("SaveClinicCaseLoad", New Object() {participantId, clinicCaseLoadDate, personCode, categoryCode, personId, problemID, category, familyProfileRecord, priority, interventionId})
            ' Returned as Object with no cast, because the operation's return is declared as
            ' Object. The caller receives whatever type the deserializer produced.
            Return results(0)
        Catch ex As System.Web.Services.Protocols.SoapException
            ' Detail is the fault's detail XmlNode. Checking for Nothing and for child nodes first
            ' keeps ChildNodes(0) from being read on a fault with no detail; such a fault falls
            ' through to the plain rethrow.
            If ex.Detail IsNot Nothing AndAlso ex.Detail.HasChildNodes Then
                ' Only the first child is examined. If it is a text node or an element with
                ' another name, the mapping is skipped even when a Fault element appears later.
                Dim nod As System.Xml.XmlNode = ex.Detail.ChildNodes(0)
                ' LocalName ignores any prefix and namespace, and String.Equals is an ordinal,
                ' case-sensitive comparison, so "fault" does not match. An empty Fault element is
                ' also rejected by the HasChildNodes test.
                If nod.LocalName.Equals("Fault") AndAlso nod.HasChildNodes Then
                    ' A matching fault is thrown as a ProcessException built from it.
                    ' Callers of this method can catch that type for structured faults. The new
                    ' exception's stack trace starts here, not inside Invoke.
                    Throw New ProcessException(ex)
                End If
            End If
            ' Throw without an operand rethrows the caught SoapException with its original stack
            ' trace, so a non-matching fault reaches the caller exactly as Invoke raised it.
            ' Exceptions other than SoapException are never caught here.
            Throw
        End Try
    End Function

    '<remarks/>
    Public Overloads Sub SaveClinicCaseLoadAsync(ByVal participantId As String, ByVal clinicCaseLoadDate As String, ByVal personCode As Integer, ByVal categoryCode As Integer, ByVal personId As String, ByVal problemID As String, ByVal category As Integer, ByVal familyProfileRecord As Integer, ByVal priority As Integer, ByVal interventionId As String)
        ' Forwards all ten values with a Nothing userState.
        Me.SaveClinicCaseLoadAsync(participantId, clinicCaseLoadDate, personCode, categoryCode, personId, problemID, category, familyProfileRecord, priority, interventionId, Nothing)
    End Sub

    '<remarks/>
    Public Overloads Sub SaveClinicCaseLoadAsync(ByVal participantId As String, ByVal clinicCaseLoadDate As String, ByVal personCode As Integer, ByVal categoryCode As Integer, ByVal personId As String, ByVal problemID As String, ByVal category As Integer, ByVal familyProfileRecord As Integer, ByVal priority As Integer, ByVal interventionId As String, ByVal userState As Object)
        ' This path never runs the Try block in SaveClinicCaseLoad. A fault therefore arrives in
        ' the completed event's Error as the SoapException itself, never as ProcessException.
        Me.InvokeAsync("SaveClinicCaseLoad", New Object() {participantId, clinicCaseLoadDate, personCode, categoryCode, personId, problemID, category, familyProfileRecord, priority, interventionId}, Me.SaveClinicCaseLoadOperationCompleted, userState)
    End Sub

    '<remarks/>
    Public Event SaveClinicCaseLoadCompleted As SaveClinicCaseLoadCompletedEventHandler

    '<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://participantservices.example/ParticipantServices/Participant/GetCheckPickupListItems", RequestNamespace:="http://participantservices.example/ParticipantServices/Participant", ResponseNamespace:="http://participantservices.example/ParticipantServices/Participant", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetCheckPickupListItems(ByVal lblHdrName As String, ByVal lblHdrWicId As String, ByVal lblHdrIssueDate As String, ByVal lblHdrPickupDate As String, ByVal ddlArchiveMonth As String, ByVal ddlArchiveYear As String, ByVal participantId As String, ByVal whereNameLike As Boolean, ByVal lastName As String, ByVal firstName As String, ByVal inLastNameMI As Integer, ByVal stateWicId As String, ByVal neverPickedUp As Integer, ByVal countyCode As String, ByVal displayTR56 As Integer, ByVal localAgencies As String, ByVal fromDate As String, ByVal toDate As String) As String
        ' Eighteen positional values. The parameter names, prefixes included, become the request's
        ' element names, so renaming one here changes what the service receives. whereNameLike is
        ' the only Boolean; inLastNameMI, neverPickedUp and displayTR56 are integers.
        Dim results() As Object = Me.Invoke("GetCheckPickupListItems", New Object() {lblHdrName, lblHdrWicId, lblHdrIssueDate, lblHdrPickupDate, ddlArchiveMonth, ddlArchiveYear, participantId, whereNameLike, lastName, firstName, inLastNameMI, stateWicId, neverPickedUp, countyCode, displayTR56, localAgencies, fromDate, toDate})
        ' Returns the reply string without parsing it.
        Return CType(results(0), String)
    End Function

    '<remarks/>
    Public Overloads Sub GetCheckPickupListItemsAsync(ByVal lblHdrName As String, ByVal lblHdrWicId As String, ByVal lblHdrIssueDate As String, ByVal lblHdrPickupDate As String, ByVal ddlArchiveMonth As String, ByVal ddlArchiveYear As String, ByVal participantId As String, ByVal whereNameLike As Boolean, ByVal lastName As String, ByVal firstName As String, ByVal inLastNameMI As Integer, ByVal stateWicId As String, ByVal neverPickedUp As Integer, ByVal countyCode As String, ByVal displayTR56 As Integer, ByVal localAgencies As String, ByVal fromDate As String, ByVal toDate As String)
        ' Forwards all eighteen values with a Nothing userState.
        Me.GetCheckPickupListItemsAsync(lblHdrName, lblHdrWicId, lblHdrIssueDate, lblHdrPickupDate, ddlArchiveMonth, ddlArchiveYear, participantId, whereNameLike, lastName, firstName, inLastNameMI, stateWicId, neverPickedUp, countyCode, displayTR56, localAgencies, fromDate, toDate, Nothing)
    End Sub

    '<remarks/>
    Public Overloads Sub GetCheckPickupListItemsAsync(ByVal lblHdrName As String, ByVal lblHdrWicId As String, ByVal lblHdrIssueDate As String, ByVal lblHdrPickupDate As String, ByVal ddlArchiveMonth As String, ByVal ddlArchiveYear As String, ByVal participantId As String, ByVal whereNameLike As Boolean, ByVal lastName As String, ByVal firstName As String, ByVal inLastNameMI As Integer, ByVal stateWicId As String, ByVal neverPickedUp As Integer, ByVal countyCode As String, ByVal displayTR56 As Integer, ByVal localAgencies As String, ByVal fromDate As String, ByVal toDate As String, ByVal userState As Object)
        ' Uses the same eighteen-element order as the blocking function.
        Me.InvokeAsync("GetCheckPickupListItems", New Object() {lblHdrName, lblHdrWicId, lblHdrIssueDate, lblHdrPickupDate, ddlArchiveMonth, ddlArchiveYear, participantId, whereNameLike, lastName, firstName, inLastNameMI, stateWicId, neverPickedUp, countyCode, displayTR56, localAgencies, fromDate, toDate}, Me.GetCheckPickupListItemsOperationCompleted, userState)
    End Sub

    '<remarks/>
    Public Event GetCheckPickupListItemsCompleted As GetCheckPickupListItemsCompletedEventHandler

    '<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://participantservices.example/ParticipantServices/Participant/GetPendingTerminationNoticeListItems", RequestNamespace:="http://participantservices.example/ParticipantServices/Participant", ResponseNamespace:="http://participantservices.example/ParticipantServices/Participant", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetPendingTerminationNoticeListItems(ByVal lblHdrName As String, ByVal lblHdrWicId As String, ByVal lblHdrPrintDate As String, ByVal lblHdrStatusDate As String, ByVal lblHdrCertDate As String, ByVal ddlArchiveMonth As String, ByVal ddlArchiveYear As String, ByVal participantId As String, ByVal whereNameLike As Boolean, ByVal lastName As String, ByVal firstName As String, ByVal inLastNameMI As Integer, ByVal stateWicId As String, ByVal notReady As Integer, ByVal countyCode As String, ByVal DateOfBirth As String, ByVal EmpID As Integer, ByVal language As Integer, ByVal localAgencies As String, ByVal fromDate As String, ByVal toDate As String) As String
        ' Twenty-one values, sharing many names with the pick-up list call but adding print,
        ' status and certification header values, DateOfBirth, EmpID and language. EmpID and
        ' language are integers; DateOfBirth is a string sent verbatim.
        Dim results() As Object = Me.Invoke("GetPendingTerminationNoticeListItems", New Object() {lblHdrName, lblHdrWicId, lblHdrPrintDate, lblHdrStatusDate, lblHdrCertDate, ddlArchiveMonth, ddlArchiveYear, participantId, whereNameLike, lastName, firstName, inLastNameMI, stateWicId, notReady, countyCode, DateOfBirth, EmpID, language, localAgencies, fromDate, toDate})
        ' Returns the reply string as received.
        Return CType(results(0), String)
    End Function

    '<remarks/>
    Public Overloads Sub GetPendingTerminationNoticeListItemsAsync(ByVal lblHdrName As String, ByVal lblHdrWicId As String, ByVal lblHdrPrintDate As String, ByVal lblHdrStatusDate As String, ByVal lblHdrCertDate As String, ByVal ddlArchiveMonth As String, ByVal ddlArchiveYear As String, ByVal participantId As String, ByVal whereNameLike As Boolean, ByVal lastName As String, ByVal firstName As String, ByVal inLastNameMI As Integer, ByVal stateWicId As String, ByVal notReady As Integer, ByVal countyCode As String, ByVal DateOfBirth As String, ByVal EmpID As Integer, ByVal language As Integer, ByVal localAgencies As String, ByVal fromDate As String, ByVal toDate As String)
        ' Forwards all twenty-one values with a Nothing userState.
        Me.GetPendingTerminationNoticeListItemsAsync(lblHdrName, lblHdrWicId, lblHdrPrintDate, lblHdrStatusDate, lblHdrCertDate, ddlArchiveMonth, ddlArchiveYear, participantId, whereNameLike, lastName, firstName, inLastNameMI, stateWicId, notReady, countyCode, DateOfBirth, EmpID, language, localAgencies, fromDate, toDate, Nothing)
    End Sub

    '<remarks/>
    Public Overloads Sub GetPendingTerminationNoticeListItemsAsync(ByVal lblHdrName As String, ByVal lblHdrWicId As String, ByVal lblHdrPrintDate As String, ByVal lblHdrStatusDate As String, ByVal lblHdrCertDate As String, ByVal ddlArchiveMonth As String, ByVal ddlArchiveYear As String, ByVal participantId As String, ByVal whereNameLike As Boolean, ByVal lastName As String, ByVal firstName As String, ByVal inLastNameMI As Integer, ByVal stateWicId As String, ByVal notReady As Integer, ByVal countyCode As String, ByVal DateOfBirth As String, ByVal EmpID As Integer, ByVal language As Integer, ByVal localAgencies As String, ByVal fromDate As String, ByVal toDate As String, ByVal userState As Object)
        ' Same twenty-one-element order as the blocking form.
        Me.InvokeAsync("GetPendingTerminationNoticeListItems", New Object() {lblHdrName, lblHdrWicId, lblHdrPrintDate, lblHdrStatusDate, lblHdrCertDate, ddlArchiveMonth, ddlArchiveYear, participantId, whereNameLike, lastName, firstName, inLastNameMI, stateWicId, notReady, countyCode, DateOfBirth, EmpID, language, localAgencies, fromDate, toDate}, Me.GetPendingTerminationNoticeListItemsOperationCompleted, userState)
    End Sub

    '<remarks/>
    Public Event GetPendingTerminationNoticeListItemsCompleted As GetPendingTerminationNoticeListItemsCompletedEventHandler

    '<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://participantservices.example/ParticipantServices/Participant/GetHouseholdAddressLabels", RequestNamespace:="http://participantservices.example/ParticipantServices/Participant", ResponseNamespace:="http://participantservices.example/ParticipantServices/Participant", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetHouseholdAddressLabels(ByVal lblHdrName As String, ByVal lblHdrWicId As String, ByVal lblHdrIssueDate As String, ByVal lblHdrPickupDate As String, ByVal ddlArchiveMonth As String, ByVal ddlArchiveYear As String, ByVal participantId As String, ByVal whereNameLike As Boolean, ByVal lastName As String, ByVal firstName As String, ByVal inLastNameMI As Integer, ByVal stateWicId As String, ByVal neverPickedUp As Integer, ByVal countyCode As String, ByVal displayTR56 As Integer, ByVal localAgencies As String, ByVal fromDate As String, ByVal toDate As String) As String
        ' Parameter names and order are identical to GetCheckPickupListItems; only the operation
        ' name differs. Copying a call between the two changes which service method runs, not the
        ' request shape.
        Dim results() As Object = Me.Invoke("GetHouseholdAddressLabels", New Object() {lblHdrName, lblHdrWicId, lblHdrIssueDate, lblHdrPickupDate, ddlArchiveMonth, ddlArchiveYear, participantId, whereNameLike, lastName, firstName, inLastNameMI, stateWicId, neverPickedUp, countyCode, displayTR56, localAgencies, fromDate, toDate})
        ' Returns the reply text unchanged.
        Return CType(results(0), String)
    End Function

    '<remarks/>
    Public Overloads Sub GetHouseholdAddressLabelsAsync(ByVal lblHdrName As String, ByVal lblHdrWicId As String, ByVal lblHdrIssueDate As String, ByVal lblHdrPickupDate As String, ByVal ddlArchiveMonth As String, ByVal ddlArchiveYear As String, ByVal participantId As String, ByVal whereNameLike As Boolean, ByVal lastName As String, ByVal firstName As String, ByVal inLastNameMI As Integer, ByVal stateWicId As String, ByVal neverPickedUp As Integer, ByVal countyCode As String, ByVal displayTR56 As Integer, ByVal localAgencies As String, ByVal fromDate As String, ByVal toDate As String)
        ' Forwards all eighteen values with a Nothing userState.
        Me.GetHouseholdAddressLabelsAsync(lblHdrName, lblHdrWicId, lblHdrIssueDate, lblHdrPickupDate, ddlArchiveMonth, ddlArchiveYear, participantId, whereNameLike, lastName, firstName, inLastNameMI, stateWicId, neverPickedUp, countyCode, displayTR56, localAgencies, fromDate, toDate, Nothing)
    End Sub

    '<remarks/>
    Public Overloads Sub GetHouseholdAddressLabelsAsync(ByVal lblHdrName As String, ByVal lblHdrWicId As String, ByVal lblHdrIssueDate As String, ByVal lblHdrPickupDate As String, ByVal ddlArchiveMonth As String, ByVal ddlArchiveYear As String, ByVal participantId As String, ByVal whereNameLike As Boolean, ByVal lastName As String, ByVal firstName As String, ByVal inLastNameMI As Integer, ByVal stateWicId As String, ByVal neverPickedUp As Integer, ByVal countyCode As String, ByVal displayTR56 As Integer, ByVal localAgencies As String, ByVal fromDate As String, ByVal toDate As String, ByVal userState As Object)
        ' Same eighteen-element order as the blocking function.
        Me.InvokeAsync("GetHouseholdAddressLabels", New Object() {lblHdrName, lblHdrWicId, lblHdrIssueDate, lblHdrPickupDate, ddlArchiveMonth, ddlArchiveYear, participantId, whereNameLike, lastName, firstName, inLastNameMI, stateWicId, neverPickedUp, countyCode, displayTR56, localAgencies, fromDate, toDate}, Me.GetHouseholdAddressLabelsOperationCompleted, userState)
    End Sub

    '<remarks/>
    Public Event GetHouseholdAddressLabelsCompleted As GetHouseholdAddressLabelsCompletedEventHandler

    '<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://participantservices.example/ParticipantServices/Participant/GetNonParticipationRemainderNoticeListItems", RequestNamespace:="http://participantservices.example/ParticipantServices/Participant", ResponseNamespace:="http://participantservices.example/ParticipantServices/Participant", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetNonParticipationRemainderNoticeListItems(ByVal whereNameLike As Boolean, ByVal lastName As String, ByVal firstName As String, ByVal stateWicId As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal countyCode As Integer, ByVal participantTypeId As Integer, ByVal localAgencyId As Integer, ByVal Archive As Integer) As String
        ' fromDate and toDate are Date values serialized as xs:dateTime, time of day included,
        ' unlike the string dates the other list calls send. countyCode, participantTypeId,
        ' localAgencyId and Archive are integers.
        Dim results() As Object = Me.Invoke("GetNonParticipationRemainderNoticeListItems", New Object() {whereNameLike, lastName, firstName, stateWicId, fromDate, toDate, countyCode, participantTypeId, localAgencyId, Archive})
        ' Returns the reply string as received.
        Return CType(results(0), String)
    End Function

    '<remarks/>
    Public Overloads Sub GetNonParticipationRemainderNoticeListItemsAsync(ByVal whereNameLike As Boolean, ByVal lastName As String, ByVal firstName As String, ByVal stateWicId As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal countyCode As Integer, ByVal participantTypeId As Integer, ByVal localAgencyId As Integer, ByVal Archive As Integer)
        ' Forwards with a Nothing userState.
        Me.GetNonParticipationRemainderNoticeListItemsAsync(whereNameLike, lastName, firstName, stateWicId, fromDate, toDate, countyCode, participantTypeId, localAgencyId, Archive, Nothing)
    End Sub

    '<remarks/>
    Public Overloads Sub GetNonParticipationRemainderNoticeListItemsAsync(ByVal whereNameLike As Boolean, ByVal lastName As String, ByVal firstName As String, ByVal stateWicId As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal countyCode As Integer, ByVal participantTypeId As Integer, ByVal localAgencyId As Integer, ByVal Archive As Integer, ByVal userState As Object)
        ' Sends the ten values in the blocking function's order, with both dates as Date.
        Me.InvokeAsync("GetNonParticipationRemainderNoticeListItems", New Object() {whereNameLike, lastName, firstName, stateWicId, fromDate, toDate, countyCode, participantTypeId, localAgencyId, Archive}, Me.GetNonParticipationRemainderNoticeListItemsOperationCompleted, userState)
    End Sub

    '<remarks/>
    Public Event GetNonParticipationRemainderNoticeListItemsCompleted As GetNonParticipationRemainderNoticeListItemsCompletedEventHandler

    '<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://participantservices.example/ParticipantServices/Participant/GetPendingCertificationListItems", RequestNamespace:="http://participantservices.example/ParticipantServices/Participant", ResponseNamespace:="http://participantservices.example/ParticipantServices/Participant", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetPendingCertificationListItems(ByVal lblHdrName As String, ByVal lblHdrWicId As String, ByVal lblHdrIssueDate As String, ByVal lblHdrPickupDate As String, ByVal ddlArchiveMonth As String, ByVal ddlArchiveYear As String, ByVal participantId As String, ByVal whereNameLike As Boolean, ByVal lastName As String, ByVal firstName As String, ByVal InLastNameMI As Integer, ByVal stateWicId As String, ByVal neverPickedUp As Integer, ByVal countyCode As String, ByVal displayTR56 As Integer, ByVal localAgencies As String, ByVal fromDate As String, ByVal toDate As String) As String
        ' Same shape as GetCheckPickupListItems except the parameter is spelled InLastNameMI. XML
        ' element names are case-sensitive, so this request carries InLastNameMI where that one
        ' carries inLastNameMI. Aligning the spellings would change the request.
        Dim results() As Object = Me.Invoke("GetPendingCertificationListItems", New Object() {lblHdrName, lblHdrWicId, lblHdrIssueDate, lblHdrPickupDate, ddlArchiveMonth, ddlArchiveYear, participantId, whereNameLike, lastName, firstName, InLastNameMI, stateWicId, neverPickedUp, countyCode, displayTR56, localAgencies, fromDate, toDate})
        ' Returns the reply string unchanged.
        Return CType(results(0), String)
    End Function

    '<remarks/>
    Public Overloads Sub GetPendingCertificationListItemsAsync(ByVal lblHdrName As String, ByVal lblHdrWicId As String, ByVal lblHdrIssueDate As String, ByVal lblHdrPickupDate As String, ByVal ddlArchiveMonth As String, ByVal ddlArchiveYear As String, ByVal participantId As String, ByVal whereNameLike As Boolean, ByVal lastName As String, ByVal firstName As String, ByVal InLastNameMI As Integer, ByVal stateWicId As String, ByVal neverPickedUp As Integer, ByVal countyCode As String, ByVal displayTR56 As Integer, ByVal localAgencies As String, ByVal fromDate As String, ByVal toDate As String)
        ' Forwards all eighteen values with a Nothing userState.
        Me.GetPendingCertificationListItemsAsync(lblHdrName, lblHdrWicId, lblHdrIssueDate, lblHdrPickupDate, ddlArchiveMonth, ddlArchiveYear, participantId, whereNameLike, lastName, firstName, InLastNameMI, stateWicId, neverPickedUp, countyCode, displayTR56, localAgencies, fromDate, toDate, Nothing)
    End Sub

    '<remarks/>
    Public Overloads Sub GetPendingCertificationListItemsAsync(ByVal lblHdrName As String, ByVal lblHdrWicId As String, ByVal lblHdrIssueDate As String, ByVal lblHdrPickupDate As String, ByVal ddlArchiveMonth As String, ByVal ddlArchiveYear As String, ByVal participantId As String, ByVal whereNameLike As Boolean, ByVal lastName As String, ByVal firstName As String, ByVal InLastNameMI As Integer, ByVal stateWicId As String, ByVal neverPickedUp As Integer, ByVal countyCode As String, ByVal displayTR56 As Integer, ByVal localAgencies As String, ByVal fromDate As String, ByVal toDate As String, ByVal userState As Object)
        ' Same eighteen-element order as the blocking form.
        Me.InvokeAsync("GetPendingCertificationListItems", New Object() {lblHdrName, lblHdrWicId, lblHdrIssueDate, lblHdrPickupDate, ddlArchiveMonth, ddlArchiveYear, participantId, whereNameLike, lastName, firstName, InLastNameMI, stateWicId, neverPickedUp, countyCode, displayTR56, localAgencies, fromDate, toDate}, Me.GetPendingCertificationListItemsOperationCompleted, userState)
    End Sub

    '<remarks/>
    Public Event GetPendingCertificationListItemsCompleted As GetPendingCertificationListItemsCompletedEventHandler

    '<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://participantservices.example/ParticipantServices/Participant/GetCertificationIneligibiliyNotices", RequestNamespace:="http://participantservices.example/ParticipantServices/Participant", ResponseNamespace:="http://participantservices.example/ParticipantServices/Participant", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetCertificationIneligibiliyNotices(ByVal lblHdrName As String, ByVal lblHdrWicId As String, ByVal lblHdrPrintDate As String, ByVal lblHdrStatusDate As String, ByVal lblHdrCertDate As String, ByVal ddlArchiveMonth As String, ByVal ddlArchiveYear As String, ByVal participantId As String, ByVal whereNameLike As Boolean, ByVal lastName As String, ByVal firstName As String, ByVal InLastNameMI As Integer, ByVal stateWicId As String, ByVal notReady As Integer, ByVal countyCode As String, ByVal DateOfBirth As String, ByVal EmpID As Integer, ByVal language As Integer, ByVal localAgencies As String, ByVal fromDate As String, ByVal toDate As String) As String
        ' The operation name string is spelled exactly as the attribute's action and the function
        ' name. All three must agree for Invoke to find the metadata and for the service to
        ' recognise the request. InLastNameMI is capitalised here as well.
        Dim results() As Object = Me.Invoke("GetCertificationIneligibiliyNotices", New Object() {lblHdrName, lblHdrWicId, lblHdrPrintDate, lblHdrStatusDate, lblHdrCertDate, ddlArchiveMonth, ddlArchiveYear, participantId, whereNameLike, lastName, firstName, InLastNameMI, stateWicId, notReady, countyCode, DateOfBirth, EmpID, language, localAgencies, fromDate, toDate})
        ' Returns the reply string as received.
        Return CType(results(0), String)
    End Function

    '<remarks/>
    Public Overloads Sub GetCertificationIneligibiliyNoticesAsync(ByVal lblHdrName As String, ByVal lblHdrWicId As String, ByVal lblHdrPrintDate As String, ByVal lblHdrStatusDate As String, ByVal lblHdrCertDate As String, ByVal ddlArchiveMonth As String, ByVal ddlArchiveYear As String, ByVal participantId As String, ByVal whereNameLike As Boolean, ByVal lastName As String, ByVal firstName As String, ByVal InLastNameMI As Integer, ByVal stateWicId As String, ByVal notReady As Integer, ByVal countyCode As String, ByVal DateOfBirth As String, ByVal EmpID As Integer, ByVal language As Integer, ByVal localAgencies As String, ByVal fromDate As String, ByVal toDate As String)
        ' Forwards all twenty-one values with a Nothing userState.
        Me.GetCertificationIneligibiliyNoticesAsync(lblHdrName, lblHdrWicId, lblHdrPrintDate, lblHdrStatusDate, lblHdrCertDate, ddlArchiveMonth, ddlArchiveYear, participantId, whereNameLike, lastName, firstName, InLastNameMI, stateWicId, notReady, countyCode, DateOfBirth, EmpID, language, localAgencies, fromDate, toDate, Nothing)
    End Sub

    '<remarks/>
    Public Overloads Sub GetCertificationIneligibiliyNoticesAsync(ByVal lblHdrName As String, ByVal lblHdrWicId As String, ByVal lblHdrPrintDate As String, ByVal lblHdrStatusDate As String, ByVal lblHdrCertDate As String, ByVal ddlArchiveMonth As String, ByVal ddlArchiveYear As String, ByVal participantId As String, ByVal whereNameLike As Boolean, ByVal lastName As String, ByVal firstName As String, ByVal InLastNameMI As Integer, ByVal stateWicId As String, ByVal notReady As Integer, ByVal countyCode As String, ByVal DateOfBirth As String, ByVal EmpID As Integer, ByVal language As Integer, ByVal localAgencies As String, ByVal fromDate As String, ByVal toDate As String, ByVal userState As Object)
        ' Same twenty-one-element order as the blocking function.
        Me.InvokeAsync("GetCertificationIneligibiliyNotices", New Object() {lblHdrName, lblHdrWicId, lblHdrPrintDate, lblHdrStatusDate, lblHdrCertDate, ddlArchiveMonth, ddlArchiveYear, participantId, whereNameLike, lastName, firstName, InLastNameMI, stateWicId, notReady, countyCode, DateOfBirth, EmpID, language, localAgencies, fromDate, toDate}, Me.GetCertificationIneligibiliyNoticesOperationCompleted, userState)
    End Sub

    '<remarks/>
    Public Event GetCertificationIneligibiliyNoticesCompleted As GetCertificationIneligibiliyNoticesCompletedEventHandler

    '<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://participantservices.example/ParticipantServices/Participant/SaveHealthFacility", RequestNamespace:="http://participantservices.example/ParticipantServices/Participant", ResponseNamespace:="http://participantservices.example/ParticipantServices/Participant", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function SaveHealthFacility(ByVal userId As String, ByVal healthFacilityId As String, ByVal healthFacilityName As String, ByVal organizationId As String, ByVal locationCode As String, ByVal siteCode As String, ByVal countyCd As String, ByVal healthFacilityType As String, ByVal streetAddress As String, ByVal city As String, ByVal zip As String, ByVal phoneNumber1 As String, ByVal phoneNumber2 As String, ByVal faxNumber As String, ByVal phoneNotes As String, ByVal streetAddress2 As String, ByVal capitationCode As String, ByVal active As Boolean) As String
        ' Eighteen values. Every identifier and code is a string and only active is Boolean, sent
        ' last. Adjacent string fields such as phoneNumber1, phoneNumber2 and faxNumber can be
        ' swapped at a call site without a compile error.
        Dim results() As Object = Me.Invoke("SaveHealthFacility", New Object() {userId, healthFacilityId, healthFacilityName, organizationId, locationCode, siteCode, countyCd, healthFacilityType, streetAddress, city, zip, phoneNumber1, phoneNumber2, faxNumber, phoneNotes, streetAddress2, capitationCode, active})
        ' Returns the reply string; any saved identifier or status it may hold is left to the
        ' caller to read.
        Return CType(results(0), String)
    End Function

    '<remarks/>
    Public Overloads Sub SaveHealthFacilityAsync(ByVal userId As String, ByVal healthFacilityId As String, ByVal healthFacilityName As String, ByVal organizationId As String, ByVal locationCode As String, ByVal siteCode As String, ByVal countyCd As String, ByVal healthFacilityType As String, ByVal streetAddress As String, ByVal city As String, ByVal zip As String, ByVal phoneNumber1 As String, ByVal phoneNumber2 As String, ByVal faxNumber As String, ByVal phoneNotes As String, ByVal streetAddress2 As String, ByVal capitationCode As String, ByVal active As Boolean)
        ' Forwards all eighteen values with a Nothing userState.
        Me.SaveHealthFacilityAsync(userId, healthFacilityId, healthFacilityName, organizationId, locationCode, siteCode, countyCd, healthFacilityType, streetAddress, city, zip, phoneNumber1, phoneNumber2, faxNumber, phoneNotes, streetAddress2, capitationCode, active, Nothing)
    End Sub

    '<remarks/>
    Public Overloads Sub SaveHealthFacilityAsync(ByVal userId As String, ByVal healthFacilityId As String, ByVal healthFacilityName As String, ByVal organizationId As String, ByVal locationCode As String, ByVal siteCode As String, ByVal countyCd As String, ByVal healthFacilityType As String, ByVal streetAddress As String, ByVal city As String, ByVal zip As String, ByVal phoneNumber1 As String, ByVal phoneNumber2 As String, ByVal faxNumber As String, ByVal phoneNotes As String, ByVal streetAddress2 As String, ByVal capitationCode As String, ByVal active As Boolean, ByVal userState As Object)
        ' Same eighteen-element order as the blocking function.
        Me.InvokeAsync("SaveHealthFacility", New Object() {userId, healthFacilityId, healthFacilityName, organizationId, locationCode, siteCode, countyCd, healthFacilityType, streetAddress, city, zip, phoneNumber1, phoneNumber2, faxNumber, phoneNotes, streetAddress2, capitationCode, active}, Me.SaveHealthFacilityOperationCompleted, userState)
    End Sub

    '<remarks/>
    Public Event SaveHealthFacilityCompleted As SaveHealthFacilityCompletedEventHandler

    '<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://participantservices.example/ParticipantServices/Participant/SaveIncomeEligibilityAmount", RequestNamespace:="http://participantservices.example/ParticipantServices/Participant", ResponseNamespace:="http://participantservices.example/ParticipantServices/Participant", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function SaveIncomeEligibilityAmount(ByVal userId As String, ByVal incomeEligibilityId As String, ByVal incomeEligibilityCode As Integer, ByVal householdSize1 As Integer, ByVal householdSize2 As Integer, ByVal householdSize3 As Integer, ByVal householdSize4 As Integer, ByVal householdSize5 As Integer, ByVal householdSize6 As Integer, ByVal householdSize7 As Integer, ByVal householdSize8 As Integer) As String
        ' The eight household-size amounts are separate Integer elements, householdSize1 to
        ' householdSize8, sent in that order. A call with the eighth value placed first would
        ' store it under householdSize1.
        Dim results() As Object = Me.Invoke("SaveIncomeEligibilityAmount", New Object() {userId, incomeEligibilityId, incomeEligibilityCode, householdSize1, householdSize2, householdSize3, householdSize4, householdSize5, householdSize6, householdSize7, householdSize8})
        ' Returns the reply string as received.
        Return CType(results(0), String)
    End Function

    '<remarks/>
    Public Overloads Sub SaveIncomeEligibilityAmountAsync(ByVal userId As String, ByVal incomeEligibilityId As String, ByVal incomeEligibilityCode As Integer, ByVal householdSize1 As Integer, ByVal householdSize2 As Integer, ByVal householdSize3 As Integer, ByVal householdSize4 As Integer, ByVal householdSize5 As Integer, ByVal householdSize6 As Integer, ByVal householdSize7 As Integer, ByVal householdSize8 As Integer)
        ' Forwards all eleven values with a Nothing userState.
        Me.SaveIncomeEligibilityAmountAsync(userId, incomeEligibilityId, incomeEligibilityCode, householdSize1, householdSize2, householdSize3, householdSize4, householdSize5, householdSize6, householdSize7, householdSize8, Nothing)
    End Sub

    '<remarks/>
    Public Overloads Sub SaveIncomeEligibilityAmountAsync(ByVal userId As String, ByVal incomeEligibilityId As String, ByVal incomeEligibilityCode As Integer, ByVal householdSize1 As Integer, ByVal householdSize2 As Integer, ByVal householdSize3 As Integer, ByVal householdSize4 As Integer, ByVal householdSize5 As Integer, ByVal householdSize6 As Integer, ByVal householdSize7 As Integer, ByVal householdSize8 As Integer, ByVal userState As Object)
        ' Same eleven-element order as the blocking form.
        Me.InvokeAsync("SaveIncomeEligibilityAmount", New Object() {userId, incomeEligibilityId, incomeEligibilityCode, householdSize1, householdSize2, householdSize3, householdSize4, householdSize5, householdSize6, householdSize7, householdSize8}, Me.SaveIncomeEligibilityAmountOperationCompleted, userState)
    End Sub

    '<remarks/>
    Public Event SaveIncomeEligibilityAmountCompleted As SaveIncomeEligibilityAmountCompletedEventHandler

    '<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://participantservices.example/ParticipantServices/Participant/SaveMedicalHome", RequestNamespace:="http://participantservices.example/ParticipantServices/Participant", ResponseNamespace:="http://participantservices.example/ParticipantServices/Participant", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function SaveMedicalHome(ByVal userId As String, ByVal medicalHomeId As String, ByVal medicalHomeName As String, ByVal locationCode As String, ByVal streetAddress As String, ByVal city As String, ByVal zip As String, ByVal state As String, ByVal countyCd As String, ByVal phoneNumber1 As String, ByVal phoneNumber2 As String, ByVal fax As String, ByVal active As Boolean) As String
        ' Thirteen values. state is a String here, while other operations send stateId as an
        ' Integer. active is the only Boolean, sent last.
        Dim results() As Object = Me.Invoke("SaveMedicalHome", New Object() {userId, medicalHomeId, medicalHomeName, locationCode, streetAddress, city, zip, state, countyCd, phoneNumber1, phoneNumber2, fax, active})
        ' Returns the reply string unchanged.
        Return CType(results(0), String)
    End Function

    '<remarks/>
    Public Overloads Sub SaveMedicalHomeAsync(ByVal userId As String, ByVal medicalHomeId As String, ByVal medicalHomeName As String, ByVal locationCode As String, ByVal streetAddress As String, ByVal city As String, ByVal zip As String, ByVal state As String, ByVal countyCd As String, ByVal phoneNumber1 As String, ByVal phoneNumber2 As String, ByVal fax As String, ByVal active As Boolean)
        ' Forwards all thirteen values with a Nothing userState.
        Me.SaveMedicalHomeAsync(userId, medicalHomeId, medicalHomeName, locationCode, streetAddress, city, zip, state, countyCd, phoneNumber1, phoneNumber2, fax, active, Nothing)
    End Sub

    '<remarks/>
    Public Overloads Sub SaveMedicalHomeAsync(ByVal userId As String, ByVal medicalHomeId As String, ByVal medicalHomeName As String, ByVal locationCode As String, ByVal streetAddress As String, ByVal city As String, ByVal zip As String, ByVal state As String, ByVal countyCd As String, ByVal phoneNumber1 As String, ByVal phoneNumber2 As String, ByVal fax As String, ByVal active As Boolean, ByVal userState As Object)
        ' Same thirteen-element order as the blocking form.
        Me.InvokeAsync("SaveMedicalHome", New Object() {userId, medicalHomeId, medicalHomeName, locationCode, streetAddress, city, zip, state, countyCd, phoneNumber1, phoneNumber2, fax, active}, Me.SaveMedicalHomeOperationCompleted, userState)
    End Sub

    '<remarks/>
    Public Event SaveMedicalHomeCompleted As SaveMedicalHomeCompletedEventHandler

    '<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://participantservices.example/ParticipantServices/Participant/SaveStateUseCaption", RequestNamespace:="http://participantservices.example/ParticipantServices/Participant", ResponseNamespace:="http://participantservices.example/ParticipantServices/Participant", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function SaveStateUseCaption(ByVal userId As String, ByVal stateUseId As String, ByVal stateUseCode As String, ByVal stateUseDescription As String) As String
        ' All four values are strings, including stateUseId and stateUseCode, so no numeric range
        ' check happens on this side.
        Dim results() As Object = Me.Invoke("SaveStateUseCaption", New Object() {userId, stateUseId, stateUseCode, stateUseDescription})
        ' Returns the reply string as received.
        Return CType(results(0), String)
    End Function

    '<remarks/>
    Public Overloads Sub SaveStateUseCaptionAsync(ByVal userId As String, ByVal stateUseId As String, ByVal stateUseCode As String, ByVal stateUseDescription As String)
        ' Forwards with a Nothing userState.
        Me.SaveStateUseCaptionAsync(userId, stateUseId, stateUseCode, stateUseDescription, Nothing)
    End Sub

    '<remarks/>
    Public Overloads Sub SaveStateUseCaptionAsync(ByVal userId As String, ByVal stateUseId As String, ByVal stateUseCode As String, ByVal stateUseDescription As String, ByVal userState As Object)
        ' Same four-element order as the blocking form.
        Me.InvokeAsync("SaveStateUseCaption", New Object() {userId, stateUseId, stateUseCode, stateUseDescription}, Me.SaveStateUseCaptionOperationCompleted, userState)
    End Sub

    '<remarks/>
    Public Event SaveStateUseCaptionCompleted As SaveStateUseCaptionCompletedEventHandler

    '<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://participantservices.example/ParticipantServices/Participant/DeleteHealthFacility", RequestNamespace:="http://participantservices.example/ParticipantServices/Participant", ResponseNamespace:="http://participantservices.example/ParticipantServices/Participant", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function DeleteHealthFacility(ByVal healthFacilityId As String) As String
        ' The single string identifier is sent as given; an empty string or Nothing is not
        ' rejected here.
        Dim results() As Object = Me.Invoke("DeleteHealthFacility", New Object() {healthFacilityId})
        Return CType(results(0), String)
    End Function

    '<remarks/>
    Public Overloads Sub DeleteHealthFacilityAsync(ByVal healthFacilityId As String)
        ' Forwards with a Nothing userState.
        Me.DeleteHealthFacilityAsync(healthFacilityId, Nothing)
    End Sub

    '<remarks/>
    Public Overloads Sub DeleteHealthFacilityAsync(ByVal healthFacilityId As String, ByVal userState As Object)
        ' One-element array carrying healthFacilityId.
        Me.InvokeAsync("DeleteHealthFacility", New Object() {healthFacilityId}, Me.DeleteHealthFacilityOperationCompleted, userState)
    End Sub

    '<remarks/>
    Public Event DeleteHealthFacilityCompleted As DeleteHealthFacilityCompletedEventHandler

    '<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://participantservices.example/ParticipantServices/Participant/DeleteIncomeEligibilityAmount", RequestNamespace:="http://participantservices.example/ParticipantServices/Participant", ResponseNamespace:="http://participantservices.example/ParticipantServices/Participant", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function DeleteIncomeEligibilityAmount(ByVal incomeEligibilityId As String) As String
        ' Sends incomeEligibilityId alone; the reply string reports the outcome in whatever form
        ' the service chooses.
        Dim results() As Object = Me.Invoke("DeleteIncomeEligibilityAmount", New Object() {incomeEligibilityId})
        Return CType(results(0), String)
    End Function

    '<remarks/>
    Public Overloads Sub DeleteIncomeEligibilityAmountAsync(ByVal incomeEligibilityId As String)
        ' Forwards with a Nothing userState.
        Me.DeleteIncomeEligibilityAmountAsync(incomeEligibilityId, Nothing)
    End Sub

    '<remarks/>
    Public Overloads Sub DeleteIncomeEligibilityAmountAsync(ByVal incomeEligibilityId As String, ByVal userState As Object)
        ' One-element array carrying incomeEligibilityId.
        Me.InvokeAsync("DeleteIncomeEligibilityAmount", New Object() {incomeEligibilityId}, Me.DeleteIncomeEligibilityAmountOperationCompleted, userState)
    End Sub

    '<remarks/>
    Public Event DeleteIncomeEligibilityAmountCompleted As DeleteIncomeEligibilityAmountCompletedEventHandler

    '<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://participantservices.example/ParticipantServices/Participant/DeleteMedicalHome", RequestNamespace:="http://participantservices.example/ParticipantServices/Participant", ResponseNamespace:="http://participantservices.example/ParticipantServices/Participant", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function DeleteMedicalHome(ByVal medicalHomeId As String) As String
        ' Sends medicalHomeId alone and returns the service's reply text.
        Dim results() As Object = Me.Invoke("DeleteMedicalHome", New Object() {medicalHomeId})
        Return CType(results(0), String)
    End Function

    '<remarks/>
    Public Overloads Sub DeleteMedicalHomeAsync(ByVal medicalHomeId As String)
        ' Forwards with a Nothing userState.
        Me.DeleteMedicalHomeAsync(medicalHomeId, Nothing)
    End Sub

    '<remarks/>
    Public Overloads Sub DeleteMedicalHomeAsync(ByVal medicalHomeId As String, ByVal userState As Object)
        ' One-element array carrying medicalHomeId.
        Me.InvokeAsync("DeleteMedicalHome", New Object() {medicalHomeId}, Me.DeleteMedicalHomeOperationCompleted, userState)
    End Sub

    '<remarks/>
    Public Event DeleteMedicalHomeCompleted As DeleteMedicalHomeCompletedEventHandler

End Class

'<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
Public Class GetPotentialDuplicateParticipantsByStateWicIDsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Holds the reply array exactly as InvokeCompletedEventArgs.Results delivered it. On a failed
    ''' or cancelled call it may hold no value, which is why it is read only after the error check.
    ''' </summary>
    Private results() As Object

    ''' <summary>
    ''' Friend, so only code in this assembly can build one; here that is
    ''' OnGetPotentialDuplicateParticipantsByStateWicIDsInvokeCompleted. exception, cancelled and
    ''' userState go to the base class, which exposes them as Error, Cancelled and UserState.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<remarks/>
    Public ReadOnly Property Result() As String
        Get
            ' Throws TargetInvocationException wrapping Error if the call failed, or
            ' InvalidOperationException if it was cancelled. Reading Result on a failed call
            ' therefore throws instead of returning Nothing, so handlers should test Error and
            ' Cancelled first.
            Me.RaiseExceptionIfNecessary()
            ' Element 0 is the operation's return value; the array has no further elements because
            ' the operation has no ByRef parameters.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class

'<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
Public Class GetDuplicateParticipantCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Reply array for GetDuplicateParticipant, stored without copying so Result can index it
    ''' later.
    ''' </summary>
    Private results() As Object

    ''' <summary>
    ''' Built from an InvokeAsync completion. The base constructor records the error, the
    ''' cancellation flag and the caller's userState.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<remarks/>
    Public ReadOnly Property Result() As String
        Get
            ' The error check must run before the index; otherwise a failed call would fault on a
            ' missing array with a less useful exception.
            Me.RaiseExceptionIfNecessary()
            ' Casts the single reply value to String.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class

'<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
Public Class SaveDuplicateParticipantCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Reply array for SaveDuplicateParticipant.
    ''' </summary>
    Private results() As Object

    ''' <summary>
    ''' Passes the completion status to AsyncCompletedEventArgs and keeps the raw results for
    ''' Result.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<remarks/>
    Public ReadOnly Property Result() As String
        Get
            ' Rethrows a recorded error wrapped in TargetInvocationException, or throws
            ' InvalidOperationException if the call was cancelled.
            Me.RaiseExceptionIfNecessary()
            ' Returns the save operation's String reply.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class

'<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
Public Class GetDuplicateParticipantsByStateWicIDCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Reply array for GetDuplicateParticipantsByStateWicID.
    ''' </summary>
    Private results() As Object

    ''' <summary>
    ''' Receives the results, error, cancelled flag and userState of one asynchronous call.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<remarks/>
    Public ReadOnly Property Result() As String
        Get
            ' Gatekeeper for Result: a failed or cancelled request throws here rather than
            ' yielding a string.
            Me.RaiseExceptionIfNecessary()
            ' Element 0 is cast to String.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class

'<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
Public Class GetInitialContactsReportDataCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Reply array for the initial-contacts report, filled by
    ''' OnGetInitialContactsReportDataInvokeCompleted.
    ''' </summary>
    Private results() As Object

    ''' <summary>
    ''' Because that handler passes the InvokeCompletedEventArgs fields straight through, UserState
    ''' here is Nothing for this operation.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<remarks/>
    Public ReadOnly Property Result() As String
        Get
            ' Throws if the report call failed or was cancelled, before the results are touched.
            Me.RaiseExceptionIfNecessary()
            ' Returns the report payload as a String.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class

'<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
Public Class GetBreastfeedingInitiationReportDataCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Reply array for the breastfeeding initiation report, filled by
    ''' OnGetBreastfeedingInitiationReportDataInvokeCompleted.
    ''' </summary>
    Private results() As Object

    ''' <summary>
    ''' Records the error, cancellation and a Nothing userState, since this operation's async form
    ''' takes none.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<remarks/>
    Public ReadOnly Property Result() As String
        Get
            ' Reading Result is the point where an asynchronous failure turns into a thrown
            ' exception for the subscriber.
            Me.RaiseExceptionIfNecessary()
            ' Returns the report string.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class

'<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
Public Class GetNutritionAssessmentMismatchesCertificationCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Reply array for GetNutritionAssessmentMismatchesCertification.
    ''' </summary>
    Private results() As Object

    ''' <summary>
    ''' Stores the reply array reference; the base class keeps the completion status.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<remarks/>
    Public ReadOnly Property Result() As String
        Get
            ' Throws on error or cancellation so a missing reply is never mistaken for an empty
            ' one.
            Me.RaiseExceptionIfNecessary()
            ' Casts element 0 to String.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class

'<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
Public Class GetAllWaitingListProfilesCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Reply array for GetAllWaitingListProfiles.
    ''' </summary>
    Private results() As Object

    ''' <summary>
    ''' Takes the raw results of one completed call along with its status and userState.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<remarks/>
    Public ReadOnly Property Result() As String
        Get
            ' Must run before indexing results, which may not hold a value when the call did not
            ' succeed.
            Me.RaiseExceptionIfNecessary()
            ' Returns the profiles reply as a String.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class

'<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
Public Class GetPriorityWICStatusReferencesCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Reply array for GetPriorityWICStatusReferences; element 0 holds a deserialized DataSet, not
    ''' a string.
    ''' </summary>
    Private results() As Object

    ''' <summary>
    ''' Records the completion status in the base class and keeps the results.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<remarks/>
    Public ReadOnly Property Result() As System.Data.DataSet
        Get
            ' Throws on error or cancellation before the DataSet is returned.
            Me.RaiseExceptionIfNecessary()
            ' Casts element 0 to DataSet. Unlike most Result properties in this file, this one is
            ' typed System.Data.DataSet to match the operation's return type.
            Return CType(Me.results(0), System.Data.DataSet)
        End Get
    End Property
End Class

'<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
Public Class UpdateWLEligibilityProfileCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Reply array for UpdateWLEligibilityProfile.
    ''' </summary>
    Private results() As Object

    ''' <summary>
    ''' Stores the results of one asynchronous update together with its status.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<remarks/>
    Public ReadOnly Property Result() As String
        Get
            ' A failed update surfaces here as TargetInvocationException, with the original fault
            ' as InnerException.
            Me.RaiseExceptionIfNecessary()
            ' Returns the update's String reply.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class

'<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
Public Class SurveyItemIsInUseCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Reply array for SurveyItemIsInUse.
    ''' </summary>
    Private results() As Object

    ''' <summary>
    ''' Keeps the raw reply for Result and passes the status to the base class.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<remarks/>
    Public ReadOnly Property Result() As String
        Get
            ' Throws on failure or cancellation; test Error before reading Result to avoid the
            ' exception.
            Me.RaiseExceptionIfNecessary()
            ' Returns the in-use answer as a String, not a Boolean.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class

'<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
Public Class UpdateRiskFactorCategoriesCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Reply array for UpdateRiskFactorCategories.
    ''' </summary>
    Private results() As Object

    ''' <summary>
    ''' Records the status and userState of one completed category update.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<remarks/>
    Public ReadOnly Property Result() As String
        Get
            ' Turns a recorded error or a cancellation into an exception at read time.
            Me.RaiseExceptionIfNecessary()
            ' Returns the reply string.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class

'<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
Public Class IsEBTHouseholdAccountStatusActiveCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Reply array for IsEBTHouseholdAccountStatusActive.
    ''' </summary>
    Private results() As Object

    ''' <summary>
    ''' Stores the reply and hands the status fields to AsyncCompletedEventArgs.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<remarks/>
    Public ReadOnly Property Result() As String
        Get
            ' Throws on error or cancellation before the status text is read.
            Me.RaiseExceptionIfNecessary()
            ' Returns the status as a String, so the caller still has to interpret it.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class

'<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
Public Class SetEBTHouseholdAccountStatusActiveCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Reply array for SetEBTHouseholdAccountStatusActive.
    ''' </summary>
    Private results() As Object

    ''' <summary>
    ''' Takes the results and completion status of one set-status call.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<remarks/>
    Public ReadOnly Property Result() As String
        Get
            ' Throws if the set-status request failed or was cancelled.
            Me.RaiseExceptionIfNecessary()
            ' Returns the reply string.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class

'<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
Public Class GetParticipantsForBatchPreprocessCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Reply array for GetParticipantsForBatchPreprocess.
    ''' </summary>
    Private results() As Object

    ''' <summary>
    ''' Records status and userState for one preprocess lookup.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<remarks/>
    Public ReadOnly Property Result() As String
        Get
            ' Throws on error or cancellation so an incomplete lookup is never read as a result.
            Me.RaiseExceptionIfNecessary()
            ' Returns the preprocess reply as a String.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class

'<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
Public Class GetParticipantsForBatchCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Reply array for GetParticipantsForBatch.
    ''' </summary>
    Private results() As Object

    ''' <summary>
    ''' Stores the reply array reference and the completion status.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<remarks/>
    Public ReadOnly Property Result() As String
        Get
            ' Throws before indexing if the lookup did not complete normally.
            Me.RaiseExceptionIfNecessary()
            ' Returns the participant list reply as a String.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class

'<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
Public Class GetMailCitiesByLocationCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Reply array for GetMailCitiesByLocation; element 0 is a DataSet.
    ''' </summary>
    Private results() As Object

    ''' <summary>
    ''' Takes the results of one completed city lookup.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<remarks/>
    Public ReadOnly Property Result() As System.Data.DataSet
        Get
            ' Throws on error or cancellation before the DataSet is handed out.
            Me.RaiseExceptionIfNecessary()
            ' Casts element 0 to DataSet, matching the blocking function's return type.
            Return CType(Me.results(0), System.Data.DataSet)
        End Get
    End Property
End Class

'<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
Public Class SetParticipantsToBatchCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Reply array for SetParticipantsToBatch.
    ''' </summary>
    Private results() As Object

    ''' <summary>
    ''' Records the completion status and keeps the raw results.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<remarks/>
    Public ReadOnly Property Result() As String
        Get
            ' A failed assignment surfaces here when Result is read.
            Me.RaiseExceptionIfNecessary()
            ' Returns the reply string.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class

'<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
Public Class UpdateParticipantForBatchCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Reply array for UpdateParticipantForBatch.
    ''' </summary>
    Private results() As Object

    ''' <summary>
    ''' Stores the results and status of one participant update.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<remarks/>
    Public ReadOnly Property Result() As String
        Get
            ' Throws on error or cancellation.
            Me.RaiseExceptionIfNecessary()
            ' Returns the update's String reply.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class

'<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
Public Class DeleteParticipantForBatchCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Reply array for DeleteParticipantForBatch.
    ''' </summary>
    Private results() As Object

    ''' <summary>
    ''' Takes the results, error, cancelled flag and userState of one removal.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<remarks/>
    Public ReadOnly Property Result() As String
        Get
            ' Throws before indexing when the removal did not finish normally.
            Me.RaiseExceptionIfNecessary()
            ' Returns the reply string.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class

'<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
Public Class UnlockBatchCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Reply array for UnlockBatch.
    ''' </summary>
    Private results() As Object

    ''' <summary>
    ''' Records the completion status of one unlock request.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<remarks/>
    Public ReadOnly Property Result() As String
        Get
            ' A failed unlock surfaces as an exception here rather than as an empty Result.
            Me.RaiseExceptionIfNecessary()
            ' Returns the reply string.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class

'<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
Public Class DeleteBatchMemberImageCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Reply array for DeleteBatchMemberImage.
    ''' </summary>
    Private results() As Object

    ''' <summary>
    ''' Stores the results and status of one delete request.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<remarks/>
    Public ReadOnly Property Result() As String
        Get
            ' Throws on error or cancellation.
            Me.RaiseExceptionIfNecessary()
            ' Returns the reply string.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class

'<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
Public Class LockHouseholdsForBatchCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Reply array for LockHouseholdsForBatch.
    ''' </summary>
    Private results() As Object

    ''' <summary>
    ''' Records the completion status of one lock request.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<remarks/>
    Public ReadOnly Property Result() As String
        Get
            ' Throws if locking failed or was cancelled, before the reply is read.
            Me.RaiseExceptionIfNecessary()
            ' Returns the reply string.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class

'<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
Public Class EBTResetPinCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Reply array for EBTResetPin.
    ''' </summary>
    Private results() As Object

    ''' <summary>
    ''' Stores the results and status of one reset request.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<remarks/>
    Public ReadOnly Property Result() As String
        Get
            ' Throws on error or cancellation.
            Me.RaiseExceptionIfNecessary()
            ' Returns the reset reply as a String.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class

'<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
Public Class GetClinicCaseLoadCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Reply array for GetClinicCaseLoad.
    ''' </summary>
    Private results() As Object

    ''' <summary>
    ''' Takes the results of one completed caseload lookup.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<remarks/>
    Public ReadOnly Property Result() As String
        Get
            ' Throws before indexing if the lookup failed or was cancelled.
            Me.RaiseExceptionIfNecessary()
            ' Returns the caseload reply as a String.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class

'<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
Public Class SaveClinicCaseLoadCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Reply array for SaveClinicCaseLoad. On the asynchronous path, faults recorded with it are
    ''' the raw SoapException, not ProcessException.
    ''' </summary>
    Private results() As Object

    ''' <summary>
    ''' Records the completion status and keeps the results.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<remarks/>
    Public ReadOnly Property Result() As Object
        Get
            ' Throws on error or cancellation. A SOAP fault appears as the InnerException of the
            ' TargetInvocationException thrown here.
            Me.RaiseExceptionIfNecessary()
            ' Returned uncast as Object, matching the blocking SaveClinicCaseLoad function.
            Return Me.results(0)
        End Get
    End Property
End Class

'<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
Public Class GetCheckPickupListItemsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Reply array for GetCheckPickupListItems.
    ''' </summary>
    Private results() As Object

    ''' <summary>
    ''' Stores the results and status of one list request.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<remarks/>
    Public ReadOnly Property Result() As String
        Get
            ' Throws on error or cancellation before the list text is read.
            Me.RaiseExceptionIfNecessary()
            ' Returns the list reply as a String.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class

'<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
Public Class GetPendingTerminationNoticeListItemsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Reply array for GetPendingTerminationNoticeListItems.
    ''' </summary>
    Private results() As Object

    ''' <summary>
    ''' Records completion status and userState for one notice-list request.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<remarks/>
    Public ReadOnly Property Result() As String
        Get
            ' Throws if the request failed or was cancelled.
            Me.RaiseExceptionIfNecessary()
            ' Returns the reply string.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class

'<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
Public Class GetHouseholdAddressLabelsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Reply array for GetHouseholdAddressLabels.
    ''' </summary>
    Private results() As Object

    ''' <summary>
    ''' Stores the results of one label request.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<remarks/>
    Public ReadOnly Property Result() As String
        Get
            ' Throws on error or cancellation.
            Me.RaiseExceptionIfNecessary()
            ' Returns the labels reply as a String.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class

'<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
Public Class GetNonParticipationRemainderNoticeListItemsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Reply array for GetNonParticipationRemainderNoticeListItems.
    ''' </summary>
    Private results() As Object

    ''' <summary>
    ''' Records the completion status for one notice-list request.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<remarks/>
    Public ReadOnly Property Result() As String
        Get
            ' Throws before indexing when the call did not complete normally.
            Me.RaiseExceptionIfNecessary()
            ' Returns the reply string.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class

'<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
Public Class GetPendingCertificationListItemsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Reply array for GetPendingCertificationListItems.
    ''' </summary>
    Private results() As Object

    ''' <summary>
    ''' Stores results and status for one pending-certification request.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<remarks/>
    Public ReadOnly Property Result() As String
        Get
            ' Throws on error or cancellation.
            Me.RaiseExceptionIfNecessary()
            ' Returns the reply string.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class

'<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
Public Class GetCertificationIneligibiliyNoticesCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Reply array for GetCertificationIneligibiliyNotices.
    ''' </summary>
    Private results() As Object

    ''' <summary>
    ''' Records the completion status of one notices request.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<remarks/>
    Public ReadOnly Property Result() As String
        Get
            ' Throws if the notices request failed or was cancelled.
            Me.RaiseExceptionIfNecessary()
            ' Returns the notices reply as a String.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class

'<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
Public Class SaveHealthFacilityCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Reply array for SaveHealthFacility.
    ''' </summary>
    Private results() As Object

    ''' <summary>
    ''' Stores the results and status of one facility save.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<remarks/>
    Public ReadOnly Property Result() As String
        Get
            ' A failed save surfaces here as TargetInvocationException.
            Me.RaiseExceptionIfNecessary()
            ' Returns the save reply string.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class

'<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
Public Class SaveIncomeEligibilityAmountCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Reply array for SaveIncomeEligibilityAmount.
    ''' </summary>
    Private results() As Object

    ''' <summary>
    ''' Records the completion status for one amount save.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<remarks/>
    Public ReadOnly Property Result() As String
        Get
            ' Throws on error or cancellation.
            Me.RaiseExceptionIfNecessary()
            ' Returns the reply string.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class

'<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
Public Class SaveMedicalHomeCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Reply array for SaveMedicalHome.
    ''' </summary>
    Private results() As Object

    ''' <summary>
    ''' Stores the results and status of one save.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<remarks/>
    Public ReadOnly Property Result() As String
        Get
            ' Throws before indexing if the save did not complete normally.
            Me.RaiseExceptionIfNecessary()
            ' Returns the reply string.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class

'<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
Public Class SaveStateUseCaptionCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Reply array for SaveStateUseCaption.
    ''' </summary>
    Private results() As Object

    ''' <summary>
    ''' Records the completion status of one caption save.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<remarks/>
    Public ReadOnly Property Result() As String
        Get
            ' Throws on error or cancellation.
            Me.RaiseExceptionIfNecessary()
            ' Returns the reply string.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class

'<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
Public Class DeleteHealthFacilityCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Reply array for DeleteHealthFacility.
    ''' </summary>
    Private results() As Object

    ''' <summary>
    ''' Stores the results and status of one delete.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<remarks/>
    Public ReadOnly Property Result() As String
        Get
            ' Throws if the delete failed or was cancelled.
            Me.RaiseExceptionIfNecessary()
            ' Returns the reply string.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class

'<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
Public Class DeleteIncomeEligibilityAmountCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Reply array for DeleteIncomeEligibilityAmount.
    ''' </summary>
    Private results() As Object

    ''' <summary>
    ''' Records the completion status of one delete.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<remarks/>
    Public ReadOnly Property Result() As String
        Get
            ' Throws on error or cancellation.
            Me.RaiseExceptionIfNecessary()
            ' Returns the reply string.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class

'<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
Public Class DeleteMedicalHomeCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Reply array for DeleteMedicalHome.
    ''' </summary>
    Private results() As Object

    ''' <summary>
    ''' Stores the results and status of one delete.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<remarks/>
    Public ReadOnly Property Result() As String
        Get
            ' Throws before indexing when the delete did not finish normally.
            Me.RaiseExceptionIfNecessary()
            ' Returns the reply string.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class

End Namespace
