' Calls a remote participant SOAP service for EBT household accounts, proxy records, proxy birth
' dates, EBT card signatures, account balances and benefit messages, and returns each reply as a
' string. Most operations come in up to three shapes: a blocking call through Invoke, a Begin/End
' pair built on IAsyncResult, and an event-based Async form. In the Async form, completion is
' routed through a cached callback field to an XCompleted event. All shapes of one operation pass
' the same operation name and the same argument array in the same order, so they reach the same
' web method. The per-instance state touched here is the lazily filled OperationCompleted delegate
' fields and the Completed events.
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
        
        '''<remarks/>
        Public Overloads Sub LoadEBTHouseholdAccountAsync(ByVal householdID As String, ByVal computerName As String, ByVal includeAlternate As Boolean, ByVal usrClinicId As String, ByVal agencyId As String, ByVal userState As Object)
            ' The completion delegate is created on first use and then reused, so every later call
            ' for this operation hands InvokeAsync the same delegate instance instead of
            ' allocating a new one.
            If (Me.LoadEBTHouseholdAccountOperationCompleted Is Nothing) Then
                Me.LoadEBTHouseholdAccountOperationCompleted = AddressOf Me.OnLoadEBTHouseholdAccountOperationCompleted
            End If
            ' The five values are packed in the order of the parameters. InvokeAsync returns at
            ' once and later posts an InvokeCompletedEventArgs to the callback through the
            ' synchronization context captured when the call was made, so on a UI thread the
            ' Completed event is raised on that thread. userState comes back unchanged in the
            ' event and is what CancelAsync uses to identify this call.
            Me.InvokeAsync("LoadEBTHouseholdAccount", New Object() {householdID, computerName, includeAlternate, usrClinicId, agencyId}, Me.LoadEBTHouseholdAccountOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the boxed completion data for a LoadEBTHouseholdAccount request and turns it
        ''' into the typed event for subscribers.
        ''' </summary>
        Private Sub OnLoadEBTHouseholdAccountOperationCompleted(ByVal arg As Object)
            ' LoadEBTHouseholdAccountCompletedEvent is the backing field of the
            ' LoadEBTHouseholdAccountCompleted event. When nobody has subscribed, the reply and
            ' any error it carries are dropped without a trace.
            If (Not (Me.LoadEBTHouseholdAccountCompletedEvent) Is Nothing) Then
                ' InvokeAsync passes its callback an InvokeCompletedEventArgs, so this cast holds.
                ' A fault or transport failure arrives in Error instead of being thrown.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded unchanged, so a handler
                ' must check Error and Cancelled before relying on the result.
                RaiseEvent LoadEBTHouseholdAccountCompleted(Me, New LoadEBTHouseholdAccountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveEBTHouseholdAccount", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension>  _
        Public Function SaveEBTHouseholdAccount(ByVal dsXML As String, ByVal clinicId As String, ByVal agencyId As String, ByVal isComplianceBuy As Boolean) As String
            ' Invoke looks up the method of this class with the given name and uses its SOAP
            ' attributes, so the string must match the method name exactly. With the wrapped
            ' literal style, each parameter becomes a child element named after the parameter, so
            ' renaming a parameter here changes the request sent. The call blocks until the reply
            ' arrives and throws on a SOAP fault or network failure.
            Dim results() As Object = Me.Invoke("SaveEBTHouseholdAccount", New Object() {dsXML, clinicId, agencyId, isComplianceBuy})
            ' The operation has a single return value and no ByRef parameters, so the reply is the
            ' first entry of the results array. CType leaves a Nothing reply as Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveEBTHouseholdAccount(ByVal dsXML As String, ByVal clinicId As String, ByVal agencyId As String, ByVal isComplianceBuy As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BeginInvoke starts the request and returns at once. The returned IAsyncResult must
            ' later be passed to EndSaveEBTHouseholdAccount, and callback, if given, runs when the
            ' request finishes.
            Return Me.BeginInvoke("SaveEBTHouseholdAccount", New Object() {dsXML, clinicId, agencyId, isComplianceBuy}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveEBTHouseholdAccount(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the request is still running, then returns the decoded reply or
            ' rethrows the fault or transport error, so errors from the Begin path surface only
            ' when this method is called.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' As in the blocking call, the single string result sits at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveEBTHouseholdAccountAsync(ByVal dsXML As String, ByVal clinicId As String, ByVal agencyId As String, ByVal isComplianceBuy As Boolean)
            ' Passes Nothing as userState, so calls made through this overload all share one empty
            ' state and cannot be told apart in the Completed event.
            Me.SaveEBTHouseholdAccountAsync(dsXML, clinicId, agencyId, isComplianceBuy, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveEBTHouseholdAccountAsync(ByVal dsXML As String, ByVal clinicId As String, ByVal agencyId As String, ByVal isComplianceBuy As Boolean, ByVal userState As Object)
            ' The field stays Nothing until the first asynchronous save, and after that the one
            ' delegate is reused.
            If (Me.SaveEBTHouseholdAccountOperationCompleted Is Nothing) Then
                Me.SaveEBTHouseholdAccountOperationCompleted = AddressOf Me.OnSaveEBTHouseholdAccountOperationCompleted
            End If
            ' The four arguments must be in the same order as in SaveEBTHouseholdAccount, because
            ' array positions are mapped onto that method's parameters to build the request.
            Me.InvokeAsync("SaveEBTHouseholdAccount", New Object() {dsXML, clinicId, agencyId, isComplianceBuy}, Me.SaveEBTHouseholdAccountOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveEBTHouseholdAccountOperationCompleted(ByVal arg As Object)
            ' If no handler is attached when the reply arrives, the save's outcome is not reported
            ' anywhere, including a failure. Attach the handler before calling
            ' SaveEBTHouseholdAccountAsync.
            If (Not (Me.SaveEBTHouseholdAccountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveEBTHouseholdAccountCompleted(Me, New SaveEBTHouseholdAccountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetProxyData", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension>  _
        Public Function GetProxyData(ByVal householdID As String) As String
            ' Sends just the household identifier and blocks for the reply. A fault from the
            ' service arrives as an exception here, not as a returned string.
            Dim results() As Object = Me.Invoke("GetProxyData", New Object() {householdID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetProxyData(ByVal householdID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The state object given here is returned as AsyncState on the IAsyncResult, which
            ' lets one shared callback know which request finished.
            Return Me.BeginInvoke("GetProxyData", New Object() {householdID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetProxyData(ByVal asyncResult As System.IAsyncResult) As String
            ' Called from the callback or after waiting on the IAsyncResult, and blocks until the
            ' reply has been read.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetProxyDataAsync(ByVal householdID As String)
            ' Has no state object and goes through the userState overload below, so both overloads
            ' share one callback field and one Completed event.
            Me.GetProxyDataAsync(householdID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetProxyDataAsync(ByVal householdID As String, ByVal userState As Object)
            ' The field is filled only the first time this form is used, so an instance that never
            ' calls it asynchronously never creates the delegate.
            If (Me.GetProxyDataOperationCompleted Is Nothing) Then
                Me.GetProxyDataOperationCompleted = AddressOf Me.OnGetProxyDataOperationCompleted
            End If
            ' Even a single argument is wrapped in an object array, because InvokeAsync takes the
            ' request values only in that form.
            Me.InvokeAsync("GetProxyData", New Object() {householdID}, Me.GetProxyDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetProxyDataOperationCompleted(ByVal arg As Object)
            ' The guard skips building the event-args object when no handler is attached.
            ' RaiseEvent would do nothing in that case anyway, so the check only saves that
            ' allocation.
            If (Not (Me.GetProxyDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetProxyDataCompleted(Me, New GetProxyDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetProxyDataHHChange", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension>  _
        Public Function GetProxyDataHHChange(ByVal householdID As String) As String
            ' Has the same request shape as GetProxyData, one household identifier, so the name
            ' string alone selects which service operation runs. Swapping the two names would call
            ' the other operation with the same argument without any error.
            Dim results() As Object = Me.Invoke("GetProxyDataHHChange", New Object() {householdID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetProxyDataHHChange(ByVal householdID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts GetProxyDataHHChange without blocking. The reply is returned only when
            ' EndGetProxyDataHHChange is called with this IAsyncResult.
            Return Me.BeginInvoke("GetProxyDataHHChange", New Object() {householdID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetProxyDataHHChange(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the string reply or rethrows the error that ended the request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetProxyDataHHChangeAsync(ByVal householdID As String)
            ' Delegates with a Nothing state object to the full overload.
            Me.GetProxyDataHHChangeAsync(householdID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetProxyDataHHChangeAsync(ByVal householdID As String, ByVal userState As Object)
            ' Each operation keeps its own callback field, so completions of GetProxyData and
            ' GetProxyDataHHChange raise their own events and never cross over.
            If (Me.GetProxyDataHHChangeOperationCompleted Is Nothing) Then
                Me.GetProxyDataHHChangeOperationCompleted = AddressOf Me.OnGetProxyDataHHChangeOperationCompleted
            End If
            Me.InvokeAsync("GetProxyDataHHChange", New Object() {householdID}, Me.GetProxyDataHHChangeOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetProxyDataHHChangeOperationCompleted(ByVal arg As Object)
            ' Casts and forwards the same way as the other completion handlers; only the event and
            ' its args type differ for this operation.
            If (Not (Me.GetProxyDataHHChangeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetProxyDataHHChangeCompleted(Me, New GetProxyDataHHChangeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetProxyDOB", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension>  _
        Public Function GetProxyDOB(ByVal stateWidId As String, ByVal sequenceNumber As String) As String
            ' Sends the state WIC identifier and sequence number as strings, in that order. They
            ' go out exactly as given, with no trimming or checks on this side.
            Dim results() As Object = Me.Invoke("GetProxyDOB", New Object() {stateWidId, sequenceNumber})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetProxyDOB(ByVal stateWidId As String, ByVal sequenceNumber As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The callback and asyncState are not part of the request; the IAsyncResult keeps them
            ' for the caller's own use.
            Return Me.BeginInvoke("GetProxyDOB", New Object() {stateWidId, sequenceNumber}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetProxyDOB(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The reply is returned as a plain string, and any conversion of it, such as to a
            ' date, is up to the caller.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetProxyDOBAsync(ByVal stateWidId As String, ByVal sequenceNumber As String)
            ' With no state object, handlers cannot link a reply to its request when several
            ' lookups run at once.
            Me.GetProxyDOBAsync(stateWidId, sequenceNumber, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetProxyDOBAsync(ByVal stateWidId As String, ByVal sequenceNumber As String, ByVal userState As Object)
            If (Me.GetProxyDOBOperationCompleted Is Nothing) Then
                Me.GetProxyDOBOperationCompleted = AddressOf Me.OnGetProxyDOBOperationCompleted
            End If
            ' Arguments reach the service in the same order as in GetProxyDOB: identifier first,
            ' then sequence number.
            Me.InvokeAsync("GetProxyDOB", New Object() {stateWidId, sequenceNumber}, Me.GetProxyDOBOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetProxyDOBOperationCompleted(ByVal arg As Object)
            ' Without a subscriber on GetProxyDOBCompleted, the lookup still runs but its result
            ' is discarded.
            If (Not (Me.GetProxyDOBCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetProxyDOBCompleted(Me, New GetProxyDOBCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveProxyDOB", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension>  _
        Public Function SaveProxyDOB(ByVal stateWicID As String, ByVal proxySeqNumber As String, ByVal dateOfBirth As String, ByVal householdId As String) As String
            ' dateOfBirth is sent as a string, so its format must be one the service accepts, and
            ' nothing here validates or converts it. The array order must match the parameter
            ' list: stateWicID, proxySeqNumber, dateOfBirth, householdId.
            Dim results() As Object = Me.Invoke("SaveProxyDOB", New Object() {stateWicID, proxySeqNumber, dateOfBirth, householdId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveProxyDOB(ByVal stateWicID As String, ByVal proxySeqNumber As String, ByVal dateOfBirth As String, ByVal householdId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same four values in the same order as the blocking save, handed to
            ' BeginInvoke with the caller's callback.
            Return Me.BeginInvoke("SaveProxyDOB", New Object() {stateWicID, proxySeqNumber, dateOfBirth, householdId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveProxyDOB(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the service's string answer to the save, or throws the error the request
            ' ended with.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveProxyDOBAsync(ByVal stateWicID As String, ByVal proxySeqNumber As String, ByVal dateOfBirth As String, ByVal householdId As String)
            Me.SaveProxyDOBAsync(stateWicID, proxySeqNumber, dateOfBirth, householdId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveProxyDOBAsync(ByVal stateWicID As String, ByVal proxySeqNumber As String, ByVal dateOfBirth As String, ByVal householdId As String, ByVal userState As Object)
            If (Me.SaveProxyDOBOperationCompleted Is Nothing) Then
                Me.SaveProxyDOBOperationCompleted = AddressOf Me.OnSaveProxyDOBOperationCompleted
            End If
            ' Completion goes to OnSaveProxyDOBOperationCompleted through the cached delegate
            ' filled just above.
            Me.InvokeAsync("SaveProxyDOB", New Object() {stateWicID, proxySeqNumber, dateOfBirth, householdId}, Me.SaveProxyDOBOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveProxyDOBOperationCompleted(ByVal arg As Object)
            ' The check reads the event's backing field, so it sees any handler added through
            ' AddHandler or Handles before the reply arrived.
            If (Not (Me.SaveProxyDOBCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveProxyDOBCompleted(Me, New SaveProxyDOBCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveEBTCardSignature", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension>  _
        Public Function SaveEBTCardSignature(ByVal agencyID As String, ByVal clinicID As String, ByVal stateWicID As String, ByVal firstName As String, ByVal lastName As String, ByVal proxyID As String, ByVal PAN As String, ByVal signature As String) As String
            ' All eight values travel as strings in one request, in this exact order. The
            ' signature argument is passed through as given, so any preparation it needs must
            ' happen before this call.
            Dim results() As Object = Me.Invoke("SaveEBTCardSignature", New Object() {agencyID, clinicID, stateWicID, firstName, lastName, proxyID, PAN, signature})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveEBTCardSignature(ByVal agencyID As String, ByVal clinicID As String, ByVal stateWicID As String, ByVal firstName As String, ByVal lastName As String, ByVal proxyID As String, ByVal PAN As String, ByVal signature As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Builds the same eight-element array as the blocking call, so both paths send
            ' identical requests.
            Return Me.BeginInvoke("SaveEBTCardSignature", New Object() {agencyID, clinicID, stateWicID, firstName, lastName, proxyID, PAN, signature}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveEBTCardSignature(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Reads the string reply at index 0 once the request has finished.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveEBTCardSignatureAsync(ByVal agencyID As String, ByVal clinicID As String, ByVal stateWicID As String, ByVal firstName As String, ByVal lastName As String, ByVal proxyID As String, ByVal PAN As String, ByVal signature As String)
            Me.SaveEBTCardSignatureAsync(agencyID, clinicID, stateWicID, firstName, lastName, proxyID, PAN, signature, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveEBTCardSignatureAsync(ByVal agencyID As String, ByVal clinicID As String, ByVal stateWicID As String, ByVal firstName As String, ByVal lastName As String, ByVal proxyID As String, ByVal PAN As String, ByVal signature As String, ByVal userState As Object)
            If (Me.SaveEBTCardSignatureOperationCompleted Is Nothing) Then
                Me.SaveEBTCardSignatureOperationCompleted = AddressOf Me.OnSaveEBTCardSignatureOperationCompleted
            End If
            ' The state object follows the eight request values but never becomes part of the SOAP
            ' message; it is only handed back in the Completed event.
            Me.InvokeAsync("SaveEBTCardSignature", New Object() {agencyID, clinicID, stateWicID, firstName, lastName, proxyID, PAN, signature}, Me.SaveEBTCardSignatureOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveEBTCardSignatureOperationCompleted(ByVal arg As Object)
            ' A signature save reports back only through SaveEBTCardSignatureCompleted, so with no
            ' handler attached a failed save goes unnoticed.
            If (Not (Me.SaveEBTCardSignatureCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveEBTCardSignatureCompleted(Me, New SaveEBTCardSignatureCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetEBTCardSignature", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension>  _
        Public Function GetEBTCardSignature(ByVal stateWicID As String, ByVal PAN As String, ByVal createDate As String) As String
            ' Three strings form the request: stateWicID, PAN and createDate. createDate is sent
            ' as text, so its format must match what the service expects.
            Dim results() As Object = Me.Invoke("GetEBTCardSignature", New Object() {stateWicID, PAN, createDate})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetEBTCardSignature(ByVal stateWicID As String, ByVal PAN As String, ByVal createDate As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the lookup without blocking; pair it with EndGetEBTCardSignature.
            Return Me.BeginInvoke("GetEBTCardSignature", New Object() {stateWicID, PAN, createDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetEBTCardSignature(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The reply is returned as the raw string the service sent, with no decoding here.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetEBTCardSignatureAsync(ByVal stateWicID As String, ByVal PAN As String, ByVal createDate As String)
            Me.GetEBTCardSignatureAsync(stateWicID, PAN, createDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetEBTCardSignatureAsync(ByVal stateWicID As String, ByVal PAN As String, ByVal createDate As String, ByVal userState As Object)
            If (Me.GetEBTCardSignatureOperationCompleted Is Nothing) Then
                Me.GetEBTCardSignatureOperationCompleted = AddressOf Me.OnGetEBTCardSignatureOperationCompleted
            End If
            ' Sends the same three values, in the same order, as the blocking lookup.
            Me.InvokeAsync("GetEBTCardSignature", New Object() {stateWicID, PAN, createDate}, Me.GetEBTCardSignatureOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetEBTCardSignatureOperationCompleted(ByVal arg As Object)
            ' Raises GetEBTCardSignatureCompleted only when a handler exists; otherwise the result
            ' is dropped.
            If (Not (Me.GetEBTCardSignatureCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetEBTCardSignatureCompleted(Me, New GetEBTCardSignatureCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/LoadEBTAccountBalance", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension>  _
        Public Function LoadEBTAccountBalance(ByVal householdID As String, ByVal issuanceNumber As String, ByVal catSubcat As String, ByVal availQuantity As String, ByVal stateWicID As String, ByVal computerName As String, ByVal HouseholdChangeId As String, ByVal householdStateWicIdCollection As String, ByVal MinimalLoad As Boolean, ByVal clinicId As String, ByVal agencyId As String) As String
            ' The eleven values are matched to parameters by array position, and each parameter's
            ' name becomes its element name. If two String values such as clinicId and agencyId
            ' were swapped in this array, the request would still serialize but each value would
            ' be sent under the other's element. MinimalLoad is the only Boolean and travels as an
            ' XML boolean.
            Dim results() As Object = Me.Invoke("LoadEBTAccountBalance", New Object() {householdID, issuanceNumber, catSubcat, availQuantity, stateWicID, computerName, HouseholdChangeId, householdStateWicIdCollection, MinimalLoad, clinicId, agencyId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginLoadEBTAccountBalance(ByVal householdID As String, ByVal issuanceNumber As String, ByVal catSubcat As String, ByVal availQuantity As String, ByVal stateWicID As String, ByVal computerName As String, ByVal HouseholdChangeId As String, ByVal householdStateWicIdCollection As String, ByVal MinimalLoad As Boolean, ByVal clinicId As String, ByVal agencyId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same eleven-element array, in the same order, as the blocking call, plus
            ' the caller's callback and state.
            Return Me.BeginInvoke("LoadEBTAccountBalance", New Object() {householdID, issuanceNumber, catSubcat, availQuantity, stateWicID, computerName, HouseholdChangeId, householdStateWicIdCollection, MinimalLoad, clinicId, agencyId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndLoadEBTAccountBalance(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The reply is a single string at index 0, and any structure inside it is left for the
            ' caller to parse.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub LoadEBTAccountBalanceAsync(ByVal householdID As String, ByVal issuanceNumber As String, ByVal catSubcat As String, ByVal availQuantity As String, ByVal stateWicID As String, ByVal computerName As String, ByVal HouseholdChangeId As String, ByVal householdStateWicIdCollection As String, ByVal MinimalLoad As Boolean, ByVal clinicId As String, ByVal agencyId As String)
            ' Passes every request value through unchanged and adds Nothing as userState.
            Me.LoadEBTAccountBalanceAsync(householdID, issuanceNumber, catSubcat, availQuantity, stateWicID, computerName, HouseholdChangeId, householdStateWicIdCollection, MinimalLoad, clinicId, agencyId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LoadEBTAccountBalanceAsync(ByVal householdID As String, ByVal issuanceNumber As String, ByVal catSubcat As String, ByVal availQuantity As String, ByVal stateWicID As String, ByVal computerName As String, ByVal HouseholdChangeId As String, ByVal householdStateWicIdCollection As String, ByVal MinimalLoad As Boolean, ByVal clinicId As String, ByVal agencyId As String, ByVal userState As Object)
            If (Me.LoadEBTAccountBalanceOperationCompleted Is Nothing) Then
                Me.LoadEBTAccountBalanceOperationCompleted = AddressOf Me.OnLoadEBTAccountBalanceOperationCompleted
            End If
            ' Completion is routed through LoadEBTAccountBalanceOperationCompleted to the handler
            ' below, which raises LoadEBTAccountBalanceCompleted.
            Me.InvokeAsync("LoadEBTAccountBalance", New Object() {householdID, issuanceNumber, catSubcat, availQuantity, stateWicID, computerName, HouseholdChangeId, householdStateWicIdCollection, MinimalLoad, clinicId, agencyId}, Me.LoadEBTAccountBalanceOperationCompleted, userState)
        End Sub
        
        Private Sub OnLoadEBTAccountBalanceOperationCompleted(ByVal arg As Object)
            ' The reply surfaces only if LoadEBTAccountBalanceCompleted has a subscriber.
            If (Not (Me.LoadEBTAccountBalanceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LoadEBTAccountBalanceCompleted(Me, New LoadEBTAccountBalanceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveEBTBenefitMessage", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension>  _
        Public Function SaveEBTBenefitMessage(ByVal actionCode As String, ByVal recipientNumber As String, ByVal startDate As String, ByVal expireDate As String, ByVal issuanceNumber As String, ByVal usrClinicId As String, ByVal numberOfRxItems As String, ByVal dsScriptItemsXML As String, ByVal computerName As String, ByVal agencyId As String, ByVal RecipClinicID As String) As String
            ' numberOfRxItems is a string, not a number, and dsScriptItemsXML carries XML as text.
            ' Both are sent as given, and the XML text is escaped as element content in the SOAP
            ' body rather than embedded as markup.
            Dim results() As Object = Me.Invoke("SaveEBTBenefitMessage", New Object() {actionCode, recipientNumber, startDate, expireDate, issuanceNumber, usrClinicId, numberOfRxItems, dsScriptItemsXML, computerName, agencyId, RecipClinicID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveEBTBenefitMessage(ByVal actionCode As String, ByVal recipientNumber As String, ByVal startDate As String, ByVal expireDate As String, ByVal issuanceNumber As String, ByVal usrClinicId As String, ByVal numberOfRxItems As String, ByVal dsScriptItemsXML As String, ByVal computerName As String, ByVal agencyId As String, ByVal RecipClinicID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same eleven-value request without blocking. EndSaveEBTBenefitMessage must
            ' be called with the returned IAsyncResult to get the reply or its error.
            Return Me.BeginInvoke("SaveEBTBenefitMessage", New Object() {actionCode, recipientNumber, startDate, expireDate, issuanceNumber, usrClinicId, numberOfRxItems, dsScriptItemsXML, computerName, agencyId, RecipClinicID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveEBTBenefitMessage(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the request completes if it has not already, then returns the string
            ' result or rethrows the service or transport error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
