' Proxy members that send participant duplicate lookups, a duplicate save and several report
' requests to a SOAP web service, returning each reply as a String. Each operation comes in up to
' four forms, and all of them pass through the SoapHttpClientProtocol base class. The blocking
' form uses Invoke. The Begin/End pair uses BeginInvoke and EndInvoke. The event-based Async form
' uses InvokeAsync, and its completion is routed through a private handler that raises a Completed
' event. The event-based form keeps two pieces of state per operation: a completion delegate field
' created on first use, and the event's backing field, which the handler checks before raising.
' Every shown operation takes element 0 of the returned object array and casts it to String.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Namespace ParticipantServices
    
    Partial Public Class ParticipantServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Event-based start of the GetPotentialDuplicateParticipants operation. AgencyID and Count
        ''' are sent as its two parameters in that order. userState comes back unchanged as
        ''' UserState in the completed event, so a caller with several requests in flight can tell
        ''' the replies apart.
        ''' </summary>
        Public Overloads Sub GetPotentialDuplicateParticipantsAsync(ByVal AgencyID As String, ByVal Count As Integer, ByVal userState As Object)
            ' The completion delegate is built on the first Async call of this operation and
            ' reused by every later call. After the first call, this check only skips the
            ' assignment.
            If (Me.GetPotentialDuplicateParticipantsOperationCompleted Is Nothing) Then
                Me.GetPotentialDuplicateParticipantsOperationCompleted = AddressOf Me.OnGetPotentialDuplicateParticipantsOperationCompleted
            End If
            ' InvokeAsync returns at once, and the reply, a fault or a cancellation reaches the
            ' completion delegate later instead of being thrown here. The base class finds the
            ' SOAP attributes by looking up a proxy method with this exact name string, so the
            ' string must match that method's name.
            Me.InvokeAsync("GetPotentialDuplicateParticipants", New Object() {AgencyID, Count}, Me.GetPotentialDuplicateParticipantsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Callback given to InvokeAsync. The base class passes the InvokeCompletedEventArgs of the
        ''' finished call as arg, and that value is cast back below.
        ''' </summary>
        Private Sub OnGetPotentialDuplicateParticipantsOperationCompleted(ByVal arg As Object)
            ' GetPotentialDuplicateParticipantsCompletedEvent is the backing delegate VB creates
            ' for the GetPotentialDuplicateParticipantsCompleted event. With no subscribers it is
            ' Nothing, and the finished call's outcome is dropped without any error.
            If (Not (Me.GetPotentialDuplicateParticipantsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded as-is. A subscriber
                ' therefore sees a fault or a cancellation through Error and Cancelled rather than
                ' through an exception on this thread.
                RaiseEvent GetPotentialDuplicateParticipantsCompleted(Me, New GetPotentialDuplicateParticipantsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Document/literal with the Wrapped style: the Key argument goes out as a child of one
        ''' wrapper element in the request namespace, and the reply is read from a wrapper in the
        ''' response namespace. The two string pieces are joined with &amp; into a single SOAPAction
        ''' value.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetPotentialDuplicateParticipantsBy"& _ 
            "Key", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPotentialDuplicateParticipantsByKey(ByVal Key As String) As String
            ' Blocking call. Invoke serializes the argument array in the order of this method's
            ' parameters, waits for the reply, and throws if the service answers with a SOAP fault
            ' or the HTTP request fails.
            Dim results() As Object = Me.Invoke("GetPotentialDuplicateParticipantsByKey", New Object() {Key})
            ' A wrapped reply holds a single return value at index 0. If that value is Nothing,
            ' CType yields a Nothing String instead of throwing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin half of the Begin/End pair. It returns an IAsyncResult immediately, and callback,
        ''' if given, runs once the reply has arrived. asyncState is exposed as AsyncState on the
        ''' returned IAsyncResult.
        ''' </summary>
        Public Function BeginGetPotentialDuplicateParticipantsByKey(ByVal Key As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPotentialDuplicateParticipantsByKey", New Object() {Key}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' asyncResult must be the object returned by BeginGetPotentialDuplicateParticipantsByKey.
        ''' EndInvoke blocks until the reply is in, and it rethrows a fault or transport error here
        ''' rather than in the Begin call.
        ''' </summary>
        Public Function EndGetPotentialDuplicateParticipantsByKey(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Overload without userState. Because it forwards Nothing, replies to overlapping calls
        ''' made through this overload cannot be told apart by UserState.
        ''' </summary>
        Public Overloads Sub GetPotentialDuplicateParticipantsByKeyAsync(ByVal Key As String)
            Me.GetPotentialDuplicateParticipantsByKeyAsync(Key, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy-delegate pattern as the other Async starters, with a one-element argument
        ''' array holding Key.
        ''' </summary>
        Public Overloads Sub GetPotentialDuplicateParticipantsByKeyAsync(ByVal Key As String, ByVal userState As Object)
            If (Me.GetPotentialDuplicateParticipantsByKeyOperationCompleted Is Nothing) Then
                Me.GetPotentialDuplicateParticipantsByKeyOperationCompleted = AddressOf Me.OnGetPotentialDuplicateParticipantsByKeyOperationCompleted
            End If
            ' The reply arrives through
            ' OnGetPotentialDuplicateParticipantsByKeyOperationCompleted, never as a return value
            ' of this Sub.
            Me.InvokeAsync("GetPotentialDuplicateParticipantsByKey", New Object() {Key}, Me.GetPotentialDuplicateParticipantsByKeyOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPotentialDuplicateParticipantsByKeyOperationCompleted(ByVal arg As Object)
            ' No subscriber means a Nothing backing field, so the ByKey result is discarded.
            If (Not (Me.GetPotentialDuplicateParticipantsByKeyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed event args receive the raw Results array; the String reply is its
                ' element 0, as in the blocking form.
                RaiseEvent GetPotentialDuplicateParticipantsByKeyCompleted(Me, New GetPotentialDuplicateParticipantsByKeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The parameter is a single String named StatewicIDs, and it is sent as one element with
        ''' that name. The proxy does not split, trim or validate its content.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetPotentialDuplicateParticipantsBy"& _ 
            "StateWicIDs", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPotentialDuplicateParticipantsByStateWicIDs(ByVal StatewicIDs As String) As String
            ' The argument array holds exactly one entry, matching the single parameter declared
            ' on this method.
            Dim results() As Object = Me.Invoke("GetPotentialDuplicateParticipantsByStateWicIDs", New Object() {StatewicIDs})
            ' Same element-0 cast as the other lookups; a Nothing reply becomes a Nothing String.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking; pair it with
        ''' EndGetPotentialDuplicateParticipantsByStateWicIDs to get the reply or its error.
        ''' </summary>
        Public Function BeginGetPotentialDuplicateParticipantsByStateWicIDs(ByVal StatewicIDs As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPotentialDuplicateParticipantsByStateWicIDs", New Object() {StatewicIDs}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Throws here if the service faulted. Calling it before the reply arrives simply blocks.
        ''' </summary>
        Public Function EndGetPotentialDuplicateParticipantsByStateWicIDs(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards Nothing as userState to the two-argument overload.
        ''' </summary>
        Public Overloads Sub GetPotentialDuplicateParticipantsByStateWicIDsAsync(ByVal StatewicIDs As String)
            Me.GetPotentialDuplicateParticipantsByStateWicIDsAsync(StatewicIDs, Nothing)
        End Sub
        
        ''' <summary>
        ''' Reuses the cached completion delegate once it has been created. Each call then queues
        ''' its own request through InvokeAsync.
        ''' </summary>
        Public Overloads Sub GetPotentialDuplicateParticipantsByStateWicIDsAsync(ByVal StatewicIDs As String, ByVal userState As Object)
            If (Me.GetPotentialDuplicateParticipantsByStateWicIDsOperationCompleted Is Nothing) Then
                Me.GetPotentialDuplicateParticipantsByStateWicIDsOperationCompleted = AddressOf Me.OnGetPotentialDuplicateParticipantsByStateWicIDsOperationCompleted
            End If
            Me.InvokeAsync("GetPotentialDuplicateParticipantsByStateWicIDs", New Object() {StatewicIDs}, Me.GetPotentialDuplicateParticipantsByStateWicIDsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPotentialDuplicateParticipantsByStateWicIDsOperationCompleted(ByVal arg As Object)
            ' The event is raised only when at least one handler is attached to
            ' GetPotentialDuplicateParticipantsByStateWicIDsCompleted.
            If (Not (Me.GetPotentialDuplicateParticipantsByStateWicIDsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Event args carry the raw Results array plus the error, cancelled and user-state
                ' values of this particular call.
                RaiseEvent GetPotentialDuplicateParticipantsByStateWicIDsCompleted(Me, New GetPotentialDuplicateParticipantsByStateWicIDsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The parameter is named key in lower case. In a literal wrapped message the child element
        ''' name comes from the parameter name, so renaming it changes the XML the service receives.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetDuplicateParticipant", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDuplicateParticipant(ByVal key As String) As String
            ' One-element argument array. Invoke matches it to the key parameter by position.
            Dim results() As Object = Me.Invoke("GetDuplicateParticipant", New Object() {key})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Non-blocking start of GetDuplicateParticipant. The callback runs on a thread chosen by
        ''' the base class, not necessarily the caller's.
        ''' </summary>
        Public Function BeginGetDuplicateParticipant(ByVal key As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetDuplicateParticipant", New Object() {key}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the same String the blocking GetDuplicateParticipant would, or throws the same
        ''' fault.
        ''' </summary>
        Public Function EndGetDuplicateParticipant(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Overload with no userState; forwards Nothing.
        ''' </summary>
        Public Overloads Sub GetDuplicateParticipantAsync(ByVal key As String)
            Me.GetDuplicateParticipantAsync(key, Nothing)
        End Sub
        
        ''' <summary>
        ''' First use assigns OnGetDuplicateParticipantOperationCompleted to the cached delegate
        ''' field, and later calls reuse it.
        ''' </summary>
        Public Overloads Sub GetDuplicateParticipantAsync(ByVal key As String, ByVal userState As Object)
            If (Me.GetDuplicateParticipantOperationCompleted Is Nothing) Then
                Me.GetDuplicateParticipantOperationCompleted = AddressOf Me.OnGetDuplicateParticipantOperationCompleted
            End If
            Me.InvokeAsync("GetDuplicateParticipant", New Object() {key}, Me.GetDuplicateParticipantOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDuplicateParticipantOperationCompleted(ByVal arg As Object)
            ' Completion with no subscriber is silently ignored.
            If (Not (Me.GetDuplicateParticipantCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDuplicateParticipantCompleted(Me, New GetDuplicateParticipantCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SaveDuplicateParticipant sends the whole sDP string as its only parameter. The String it
        ''' returns is whatever the service replies; nothing in this proxy inspects it or retries a
        ''' failed save.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveDuplicateParticipant", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveDuplicateParticipant(ByVal sDP As String) As String
            ' Any SOAP fault from the save surfaces as an exception from Invoke. The caller
            ' therefore sees a failure as an exception rather than as a returned value.
            Dim results() As Object = Me.Invoke("SaveDuplicateParticipant", New Object() {sDP})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form of the save. The request is already sent when this returns, so later
        ''' cancellation depends on the base class and the service.
        ''' </summary>
        Public Function BeginSaveDuplicateParticipant(ByVal sDP As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveDuplicateParticipant", New Object() {sDP}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows a failed save here, when the IAsyncResult from BeginSaveDuplicateParticipant is
        ''' passed in.
        ''' </summary>
        Public Function EndSaveDuplicateParticipant(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards Nothing as userState, so UserState cannot distinguish overlapping saves started
        ''' through this overload.
        ''' </summary>
        Public Overloads Sub SaveDuplicateParticipantAsync(ByVal sDP As String)
            Me.SaveDuplicateParticipantAsync(sDP, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based save: the result or error of the save is reported only through
        ''' SaveDuplicateParticipantCompleted.
        ''' </summary>
        Public Overloads Sub SaveDuplicateParticipantAsync(ByVal sDP As String, ByVal userState As Object)
            If (Me.SaveDuplicateParticipantOperationCompleted Is Nothing) Then
                Me.SaveDuplicateParticipantOperationCompleted = AddressOf Me.OnSaveDuplicateParticipantOperationCompleted
            End If
            Me.InvokeAsync("SaveDuplicateParticipant", New Object() {sDP}, Me.SaveDuplicateParticipantOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveDuplicateParticipantOperationCompleted(ByVal arg As Object)
            ' If no handler is attached, neither the outcome of the save nor its error is reported
            ' anywhere.
            If (Not (Me.SaveDuplicateParticipantCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveDuplicateParticipantCompleted(Me, New SaveDuplicateParticipantCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same document/literal wrapped binding as the other lookups, with one string parameter
        ''' named stateWicId.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetDuplicateParticipantsByStateWicID"& _ 
            "", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDuplicateParticipantsByStateWicID(ByVal stateWicId As String) As String
            ' The argument array holds stateWicId alone, in the position of the method's only
            ' parameter.
            Dim results() As Object = Me.Invoke("GetDuplicateParticipantsByStateWicID", New Object() {stateWicId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form; asyncState travels on the IAsyncResult and is not sent to the service.
        ''' </summary>
        Public Function BeginGetDuplicateParticipantsByStateWicID(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetDuplicateParticipantsByStateWicID", New Object() {stateWicId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the reply arrives, then returns element 0 of the result array as a String.
        ''' </summary>
        Public Function EndGetDuplicateParticipantsByStateWicID(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards Nothing as userState to the two-argument overload.
        ''' </summary>
        Public Overloads Sub GetDuplicateParticipantsByStateWicIDAsync(ByVal stateWicId As String)
            Me.GetDuplicateParticipantsByStateWicIDAsync(stateWicId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazy delegate assignment followed by InvokeAsync, as in every other Async starter here.
        ''' </summary>
        Public Overloads Sub GetDuplicateParticipantsByStateWicIDAsync(ByVal stateWicId As String, ByVal userState As Object)
            If (Me.GetDuplicateParticipantsByStateWicIDOperationCompleted Is Nothing) Then
                Me.GetDuplicateParticipantsByStateWicIDOperationCompleted = AddressOf Me.OnGetDuplicateParticipantsByStateWicIDOperationCompleted
            End If
            Me.InvokeAsync("GetDuplicateParticipantsByStateWicID", New Object() {stateWicId}, Me.GetDuplicateParticipantsByStateWicIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDuplicateParticipantsByStateWicIDOperationCompleted(ByVal arg As Object)
            ' Raised only when GetDuplicateParticipantsByStateWicIDCompleted has subscribers.
            If (Not (Me.GetDuplicateParticipantsByStateWicIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDuplicateParticipantsByStateWicIDCompleted(Me, New GetDuplicateParticipantsByStateWicIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Eight parameters are sent by position. pFromCYM and pToCYM are plain strings whose
        ''' format is checked only by the service, and the four ID parameters are each one string.
        ''' The sync, Begin and Async forms must all build their arrays in this same order, or
        ''' values land in the wrong XML elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetInitialContactsReportData", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), CompressionSoapExtensionAttribute()>  _
        Public Function GetInitialContactsReportData(ByVal pFromCYM As String, ByVal pToCYM As String, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pWICCategoryIDs As String, ByVal pReportBy As String, ByVal pExcelOutput As Boolean) As String
            ' pExcelOutput is boxed as a Boolean and serialized as an XML boolean. The other seven
            ' values go out as string elements.
            Dim results() As Object = Me.Invoke("GetInitialContactsReportData", New Object() {pFromCYM, pToCYM, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pWICCategoryIDs, pReportBy, pExcelOutput})
            ' The report comes back as one String, whatever pExcelOutput asked for.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same eight arguments as the blocking form, followed by the standard callback and
        ''' asyncState.
        ''' </summary>
        Public Function BeginGetInitialContactsReportData(ByVal pFromCYM As String, ByVal pToCYM As String, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pWICCategoryIDs As String, ByVal pReportBy As String, ByVal pExcelOutput As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetInitialContactsReportData", New Object() {pFromCYM, pToCYM, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pWICCategoryIDs, pReportBy, pExcelOutput}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the report String or rethrows the service fault from the matching Begin call.
        ''' </summary>
        Public Function EndGetInitialContactsReportData(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Overload without userState; forwards Nothing as the ninth argument.
        ''' </summary>
        Public Overloads Sub GetInitialContactsReportDataAsync(ByVal pFromCYM As String, ByVal pToCYM As String, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pWICCategoryIDs As String, ByVal pReportBy As String, ByVal pExcelOutput As Boolean)
            Me.GetInitialContactsReportDataAsync(pFromCYM, pToCYM, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pWICCategoryIDs, pReportBy, pExcelOutput, Nothing)
        End Sub
        
        ''' <summary>
        ''' The argument array here must stay identical in order to the ones at the blocking and
        ''' Begin forms.
        ''' </summary>
        Public Overloads Sub GetInitialContactsReportDataAsync(ByVal pFromCYM As String, ByVal pToCYM As String, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pWICCategoryIDs As String, ByVal pReportBy As String, ByVal pExcelOutput As Boolean, ByVal userState As Object)
            If (Me.GetInitialContactsReportDataOperationCompleted Is Nothing) Then
                Me.GetInitialContactsReportDataOperationCompleted = AddressOf Me.OnGetInitialContactsReportDataOperationCompleted
            End If
            ' The report request is queued, and its completion goes to
            ' OnGetInitialContactsReportDataOperationCompleted.
            Me.InvokeAsync("GetInitialContactsReportData", New Object() {pFromCYM, pToCYM, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pWICCategoryIDs, pReportBy, pExcelOutput}, Me.GetInitialContactsReportDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetInitialContactsReportDataOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the finished report is discarded.
            If (Not (Me.GetInitialContactsReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetInitialContactsReportDataCompleted(Me, New GetInitialContactsReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' pStartDate and pEndDate are Date values that XmlSerializer writes as dateTime elements.
        ''' No check that the start precedes the end happens in this proxy.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetBreastfeedingInitiationReportDat"& _ 
            "a", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), CompressionSoapExtensionAttribute()>  _
        Public Function GetBreastfeedingInitiationReportData(ByVal pStartDate As Date, ByVal pEndDate As Date, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pReportBy As String, ByVal pIsSummary As Boolean, ByVal pExcelOutput As Boolean) As String
            ' pIsSummary and pExcelOutput are two separate Booleans, placed seventh and eighth in
            ' the array.
            Dim results() As Object = Me.Invoke("GetBreastfeedingInitiationReportData", New Object() {pStartDate, pEndDate, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pReportBy, pIsSummary, pExcelOutput})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form with the same eight arguments in the same order.
        ''' </summary>
        Public Function BeginGetBreastfeedingInitiationReportData(ByVal pStartDate As Date, ByVal pEndDate As Date, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pReportBy As String, ByVal pIsSummary As Boolean, ByVal pExcelOutput As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetBreastfeedingInitiationReportData", New Object() {pStartDate, pEndDate, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pReportBy, pIsSummary, pExcelOutput}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the report String arrives or rethrows the service's fault.
        ''' </summary>
        Public Function EndGetBreastfeedingInitiationReportData(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards Nothing as userState to the nine-argument overload.
        ''' </summary>
        Public Overloads Sub GetBreastfeedingInitiationReportDataAsync(ByVal pStartDate As Date, ByVal pEndDate As Date, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pReportBy As String, ByVal pIsSummary As Boolean, ByVal pExcelOutput As Boolean)
            Me.GetBreastfeedingInitiationReportDataAsync(pStartDate, pEndDate, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pReportBy, pIsSummary, pExcelOutput, Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses the cached completion delegate once it has been created on the first call.
        ''' </summary>
        Public Overloads Sub GetBreastfeedingInitiationReportDataAsync(ByVal pStartDate As Date, ByVal pEndDate As Date, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pReportBy As String, ByVal pIsSummary As Boolean, ByVal pExcelOutput As Boolean, ByVal userState As Object)
            If (Me.GetBreastfeedingInitiationReportDataOperationCompleted Is Nothing) Then
                Me.GetBreastfeedingInitiationReportDataOperationCompleted = AddressOf Me.OnGetBreastfeedingInitiationReportDataOperationCompleted
            End If
            Me.InvokeAsync("GetBreastfeedingInitiationReportData", New Object() {pStartDate, pEndDate, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pReportBy, pIsSummary, pExcelOutput}, Me.GetBreastfeedingInitiationReportDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetBreastfeedingInitiationReportDataOperationCompleted(ByVal arg As Object)
            ' The completed event is raised only when a handler has been attached.
            If (Not (Me.GetBreastfeedingInitiationReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetBreastfeedingInitiationReportDataCompleted(Me, New GetBreastfeedingInitiationReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Six parameters are sent by position: pCertStartDate is a Date, and the other five are
        ''' strings. The two breastfeeding amounts are separate elements, kept in the order
        ''' pAmountBreastfeeding then pAmountBreastfeeding2.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetNutritionAssessmentMismatchesCert"& _ 
            "ification", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), CompressionSoapExtensionAttribute()>  _
        Public Function GetNutritionAssessmentMismatchesCertification(ByVal pStateWicID As String, ByVal pCertStartDate As Date, ByVal pWicStatus As String, ByVal pAgeCategoryID As String, ByVal pAmountBreastfeeding As String, ByVal pAmountBreastfeeding2 As String) As String
            ' Swapping the two breastfeeding arguments in this array would swap the values the
            ' service receives without any error, since both are strings.
            Dim results() As Object = Me.Invoke("GetNutritionAssessmentMismatchesCertification", New Object() {pStateWicID, pCertStartDate, pWicStatus, pAgeCategoryID, pAmountBreastfeeding, pAmountBreastfeeding2})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form; the argument order must match the blocking form exactly.
        ''' </summary>
        Public Function BeginGetNutritionAssessmentMismatchesCertification(ByVal pStateWicID As String, ByVal pCertStartDate As Date, ByVal pWicStatus As String, ByVal pAgeCategoryID As String, ByVal pAmountBreastfeeding As String, ByVal pAmountBreastfeeding2 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetNutritionAssessmentMismatchesCertification", New Object() {pStateWicID, pCertStartDate, pWicStatus, pAgeCategoryID, pAmountBreastfeeding, pAmountBreastfeeding2}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns element 0 of the reply as a String, or throws the fault raised by the service.
        ''' </summary>
        Public Function EndGetNutritionAssessmentMismatchesCertification(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Overload without userState; forwards Nothing as the seventh argument.
        ''' </summary>
        Public Overloads Sub GetNutritionAssessmentMismatchesCertificationAsync(ByVal pStateWicID As String, ByVal pCertStartDate As Date, ByVal pWicStatus As String, ByVal pAgeCategoryID As String, ByVal pAmountBreastfeeding As String, ByVal pAmountBreastfeeding2 As String)
            Me.GetNutritionAssessmentMismatchesCertificationAsync(pStateWicID, pCertStartDate, pWicStatus, pAgeCategoryID, pAmountBreastfeeding, pAmountBreastfeeding2, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazy delegate assignment, then InvokeAsync with the same six-element array used by the
        ''' other forms.
        ''' </summary>
        Public Overloads Sub GetNutritionAssessmentMismatchesCertificationAsync(ByVal pStateWicID As String, ByVal pCertStartDate As Date, ByVal pWicStatus As String, ByVal pAgeCategoryID As String, ByVal pAmountBreastfeeding As String, ByVal pAmountBreastfeeding2 As String, ByVal userState As Object)
            If (Me.GetNutritionAssessmentMismatchesCertificationOperationCompleted Is Nothing) Then
                Me.GetNutritionAssessmentMismatchesCertificationOperationCompleted = AddressOf Me.OnGetNutritionAssessmentMismatchesCertificationOperationCompleted
            End If
            Me.InvokeAsync("GetNutritionAssessmentMismatchesCertification", New Object() {pStateWicID, pCertStartDate, pWicStatus, pAgeCategoryID, pAmountBreastfeeding, pAmountBreastfeeding2}, Me.GetNutritionAssessmentMismatchesCertificationOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetNutritionAssessmentMismatchesCertificationOperationCompleted(ByVal arg As Object)
            ' The result is dropped if GetNutritionAssessmentMismatchesCertificationCompleted has
            ' no handlers.
            If (Not (Me.GetNutritionAssessmentMismatchesCertificationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetNutritionAssessmentMismatchesCertificationCompleted(Me, New GetNutritionAssessmentMismatchesCertificationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Operation with no parameters, so its request wrapper element is empty.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetAllWaitingListProfiles", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllWaitingListProfiles() As String
            ' New Object(-1) {} has an upper bound of -1 and so zero elements. Invoke gets an
            ' empty argument array that matches the empty parameter list.
            Dim results() As Object = Me.Invoke("GetAllWaitingListProfiles", New Object(-1) {})
            ' As in the other operations, the single return value is read from index 0 and cast to
            ' String.
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
