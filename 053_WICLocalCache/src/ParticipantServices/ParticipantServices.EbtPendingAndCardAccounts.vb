' Exposes remote participant operations through a SOAP client, each in three styles: a blocking
' call, a Begin/End pair built on IAsyncResult, and an event-based Async method whose completion
' raises a typed event. Every style packs the arguments into an object array in declared parameter
' order and passes it, with the operation name, to the base protocol. The getters then cast
' element 0 of the reply to String or DataSet, while the two deletes return nothing. Async
' overloads share per-operation delegate fields that are filled on first use, and each Begin call
' must be paired with its matching End call.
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
        
        ''' <summary>
        ''' The action URI and the request and response namespaces must match the service exactly,
        ''' or the call fails. With Wrapped/Literal, each VB parameter name becomes the XML element
        ''' name, so renaming countyCode or zipCode changes the request on the wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetOutreachAgencies", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetOutreachAgencies(ByVal countyCode As String, ByVal zipCode As String) As String
            ' The name must equal this method's own name, because the base class finds the SOAP
            ' metadata by reflecting on the method of that name. The array must list arguments in
            ' declared parameter order.
            Dim results() As Object = Me.Invoke("GetOutreachAgencies", New Object() {countyCode, zipCode})
            ' Element 0 is the return value. Under Option Strict Off, CType passes a null response
            ' through as Nothing rather than failing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking. The caller must later pass the returned
        ''' IAsyncResult to EndGetOutreachAgencies.
        ''' </summary>
        Public Function BeginGetOutreachAgencies(ByVal countyCode As String, ByVal zipCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BeginInvoke returns at once. callback fires when the reply or failure arrives,
            ' possibly on a worker thread, and asyncState comes back as the AsyncState of the
            ' returned IAsyncResult. A fault is not thrown at this point; it waits for
            ' EndGetOutreachAgencies.
            Return Me.BeginInvoke("GetOutreachAgencies", New Object() {countyCode, zipCode}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the call finishes, then rethrows any transport or SOAP fault raised during
        ''' it. Only an IAsyncResult from BeginGetOutreachAgencies is valid here.
        ''' </summary>
        Public Function EndGetOutreachAgencies(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke blocks the calling thread until the request started by
            ' BeginGetOutreachAgencies completes, so calling it right after Begin gives the same
            ' timing as the synchronous method.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same extraction as GetOutreachAgencies, so the Begin/End and blocking paths yield
            ' identical values for identical replies.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Delegating keeps the delegate caching and the InvokeAsync call in one place, so a change
        ''' to the request needs to be made only in the three-argument overload.
        ''' </summary>
        Public Overloads Sub GetOutreachAgenciesAsync(ByVal countyCode As String, ByVal zipCode As String)
            Me.GetOutreachAgenciesAsync(countyCode, zipCode, Nothing)
        End Sub
        
        ''' <summary>
        ''' A non-Nothing userState is the token CancelAsync uses to find this call, so each pending
        ''' call needs its own token. Nothing makes the call impossible to cancel individually.
        ''' </summary>
        Public Overloads Sub GetOutreachAgenciesAsync(ByVal countyCode As String, ByVal zipCode As String, ByVal userState As Object)
            ' Creating the delegate lazily avoids one allocation per call. Two threads racing here
            ' both assign an equivalent delegate, so the check needs no lock.
            If (Me.GetOutreachAgenciesOperationCompleted Is Nothing) Then
                ' The field holds a SendOrPostCallback. InvokeAsync posts it through the
                ' synchronization context captured when the call starts, so in a UI application
                ' the handler, and the event it raises, run on the thread that started the call.
                Me.GetOutreachAgenciesOperationCompleted = AddressOf Me.OnGetOutreachAgenciesOperationCompleted
            End If
            ' Returns immediately. The operation name must match GetOutreachAgencies so that the
            ' same SOAP attributes, CompressionSoapExtensionAttribute included, are applied to
            ' this request.
            Me.InvokeAsync("GetOutreachAgencies", New Object() {countyCode, zipCode}, Me.GetOutreachAgenciesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The parameter is typed Object to fit the SendOrPostCallback signature; the base class
        ''' passes the completion state through it.
        ''' </summary>
        Private Sub OnGetOutreachAgenciesOperationCompleted(ByVal arg As Object)
            ' GetOutreachAgenciesCompletedEvent is the hidden backing field of the event. Testing
            ' it skips building event args when no handler is attached, since a completion with no
            ' subscriber is dropped.
            If (Not (Me.GetOutreachAgenciesCompletedEvent) Is Nothing) Then
                ' The base class always hands back InvokeCompletedEventArgs, so this cast holds
                ' for completions started by InvokeAsync above.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is passed even when Error is set. The args class must not read
                ' Results(0) until the caller has checked Error and Cancelled.
                RaiseEvent GetOutreachAgenciesCompleted(Me, New GetOutreachAgenciesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Attribute order makes no difference; only their presence matters.
        ''' </summary>
        <CompressionSoapExtensionAttribute()>  _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetEBAccount", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetEBAccount(ByVal HouseHoldId As String) As String
            ' A single-element array, since the operation takes one argument.
            Dim results() As Object = Me.Invoke("GetEBAccount", New Object() {HouseHoldId})
            ' HouseHoldId keeps its capitalization as the request element name, unlike the
            ' householdId element that other operations here send. XML element names are
            ' case-sensitive, so the spelling must match the service.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The argument array must stay identical to the one in GetEBAccount, or the Begin/End path
        ''' would send a different request from the blocking one.
        ''' </summary>
        Public Function BeginGetEBAccount(ByVal HouseHoldId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetEBAccount", New Object() {HouseHoldId}, callback, asyncState)
        End Function
        
        Public Function EndGetEBAccount(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' This cast matches the return type declared on GetEBAccount. If that method's return
            ' type changes, this cast and the one in GetEBAccount must change together.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetEBAccountAsync(ByVal HouseHoldId As String)
            ' Forwards Nothing as userState, so completion handlers see UserState as Nothing and
            ' cannot tell apart concurrent calls made through this overload.
            Me.GetEBAccountAsync(HouseHoldId, Nothing)
        End Sub
        
        Public Overloads Sub GetEBAccountAsync(ByVal HouseHoldId As String, ByVal userState As Object)
            ' The cached delegate is shared by the GetEBAccountAsync calls on this instance. It is
            ' created on the first call and reused by later ones.
            If (Me.GetEBAccountOperationCompleted Is Nothing) Then
                Me.GetEBAccountOperationCompleted = AddressOf Me.OnGetEBAccountOperationCompleted
            End If
            ' InvokeAsync looks up GetEBAccount by name, so the one-element argument array must
            ' match that method's single parameter.
            Me.InvokeAsync("GetEBAccount", New Object() {HouseHoldId}, Me.GetEBAccountOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each completed GetEBAccountAsync call, whether it succeeded, failed or was
        ''' cancelled.
        ''' </summary>
        Private Sub OnGetEBAccountOperationCompleted(ByVal arg As Object)
            ' When no handler is attached, the result and any error from the call are discarded
            ' without being observed.
            If (Not (Me.GetEBAccountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are handed to
                ' GetEBAccountCompletedEventArgs in the same order that the other typed completion
                ' handlers in this class use.
                RaiseEvent GetEBAccountCompleted(Me, New GetEBAccountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a DataSet rather than a String. The reply carries serialized tables that are
        ''' rebuilt into a DataSet on this side, so each call gives the caller its own instance.
        ''' </summary>
        <CompressionSoapExtensionAttribute()>  _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetFoodInstrumentItemDetails", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFoodInstrumentItemDetails(ByVal householdChangeEbtId As String, ByVal transactionTypeId As String) As System.Data.DataSet
            ' Both identifiers travel as strings, so the caller must format any numeric key before
            ' the call. The service receives exactly the text given.
            Dim results() As Object = Me.Invoke("GetFoodInstrumentItemDetails", New Object() {householdChangeEbtId, transactionTypeId})
            ' A null DataSet in the response becomes Nothing here, so callers must test for it
            ' before reading Tables.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' The order householdChangeEbtId then transactionTypeId must match the blocking method,
        ''' because the base class maps array positions to that method's parameters.
        ''' </summary>
        Public Function BeginGetFoodInstrumentItemDetails(ByVal householdChangeEbtId As String, ByVal transactionTypeId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFoodInstrumentItemDetails", New Object() {householdChangeEbtId, transactionTypeId}, callback, asyncState)
        End Function
        
        Public Function EndGetFoodInstrumentItemDetails(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A reply that deserializes to some object other than a DataSet raises
            ' InvalidCastException here rather than in the caller's code.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GetFoodInstrumentItemDetailsAsync(ByVal householdChangeEbtId As String, ByVal transactionTypeId As String)
            ' For calls made through this overload, UserState in the completion args is Nothing.
            Me.GetFoodInstrumentItemDetailsAsync(householdChangeEbtId, transactionTypeId, Nothing)
        End Sub
        
        Public Overloads Sub GetFoodInstrumentItemDetailsAsync(ByVal householdChangeEbtId As String, ByVal transactionTypeId As String, ByVal userState As Object)
            If (Me.GetFoodInstrumentItemDetailsOperationCompleted Is Nothing) Then
                ' The AddressOf target is the handler below. The delegate is built once per
                ' instance and reused for each later call.
                Me.GetFoodInstrumentItemDetailsOperationCompleted = AddressOf Me.OnGetFoodInstrumentItemDetailsOperationCompleted
            End If
            ' Service faults do not surface from this method. They arrive as Error in the args of
            ' GetFoodInstrumentItemDetailsCompleted.
            Me.InvokeAsync("GetFoodInstrumentItemDetails", New Object() {householdChangeEbtId, transactionTypeId}, Me.GetFoodInstrumentItemDetailsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFoodInstrumentItemDetailsOperationCompleted(ByVal arg As Object)
            ' The field is read at completion time, so a handler attached after the call starts
            ' but before it finishes still receives the event.
            If (Not (Me.GetFoodInstrumentItemDetailsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args receive the raw Results array, so the DataSet is read inside
                ' GetFoodInstrumentItemDetailsCompletedEventArgs, not here.
                RaiseEvent GetFoodInstrumentItemDetailsCompleted(Me, New GetFoodInstrumentItemDetailsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action string is split across two lines only for length. The concatenated value must
        ''' still read as one unbroken URI.
        ''' </summary>
        <CompressionSoapExtensionAttribute()>  _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetEbtPendingFoodInstrumentItemDetai"& _ 
            "ls", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetEbtPendingFoodInstrumentItemDetails(ByVal householdId As String, ByVal transactionTypeId As String) As System.Data.DataSet
            ' This passes householdId, unlike GetFoodInstrumentItemDetails, which takes
            ' householdChangeEbtId. The two operations are keyed by different identifiers.
            Dim results() As Object = Me.Invoke("GetEbtPendingFoodInstrumentItemDetails", New Object() {householdId, transactionTypeId})
            ' Whatever the service puts in element 0, whether an empty DataSet or Nothing, passes
            ' through unchanged, so the caller must handle both.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGetEbtPendingFoodInstrumentItemDetails(ByVal householdId As String, ByVal transactionTypeId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses householdId, as the blocking method does. Passing the householdChangeEbtId of
            ' GetFoodInstrumentItemDetails by mistake would still compile, since both are String.
            Return Me.BeginInvoke("GetEbtPendingFoodInstrumentItemDetails", New Object() {householdId, transactionTypeId}, callback, asyncState)
        End Function
        
        Public Function EndGetEbtPendingFoodInstrumentItemDetails(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A fault from the pending-items lookup is rethrown here, not from
            ' BeginGetEbtPendingFoodInstrumentItemDetails.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GetEbtPendingFoodInstrumentItemDetailsAsync(ByVal householdId As String, ByVal transactionTypeId As String)
            Me.GetEbtPendingFoodInstrumentItemDetailsAsync(householdId, transactionTypeId, Nothing)
        End Sub
        
        Public Overloads Sub GetEbtPendingFoodInstrumentItemDetailsAsync(ByVal householdId As String, ByVal transactionTypeId As String, ByVal userState As Object)
            If (Me.GetEbtPendingFoodInstrumentItemDetailsOperationCompleted Is Nothing) Then
                ' Each operation has its own delegate field, so completions of different
                ' operations are routed to their own handler and event.
                Me.GetEbtPendingFoodInstrumentItemDetailsOperationCompleted = AddressOf Me.OnGetEbtPendingFoodInstrumentItemDetailsOperationCompleted
            End If
            ' The elements sent are named after the parameters of
            ' GetEbtPendingFoodInstrumentItemDetails, not after the local parameter names here,
            ' because InvokeAsync reflects on the method with that name.
            Me.InvokeAsync("GetEbtPendingFoodInstrumentItemDetails", New Object() {householdId, transactionTypeId}, Me.GetEbtPendingFoodInstrumentItemDetailsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetEbtPendingFoodInstrumentItemDetailsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetEbtPendingFoodInstrumentItemDetailsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array is passed, and the args class decides which element to
                ' expose.
                RaiseEvent GetEbtPendingFoodInstrumentItemDetailsCompleted(Me, New GetEbtPendingFoodInstrumentItemDetailsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Appending an empty string leaves the action URI unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetEbtPendingHouseholdsByHouseholdId"& _ 
            "", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetEbtPendingHouseholdsByHouseholdId(ByVal householdId As String, ByVal stateWicId As String) As String
            ' Declared order, householdId then stateWicId, fixes the element order in the request
            ' body.
            Dim results() As Object = Me.Invoke("GetEbtPendingHouseholdsByHouseholdId", New Object() {householdId, stateWicId})
            ' A String result. Any structure inside it is left for the caller to parse.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetEbtPendingHouseholdsByHouseholdId(ByVal householdId As String, ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' asyncState is not part of the request. It only travels with the IAsyncResult back to
            ' callback.
            Return Me.BeginInvoke("GetEbtPendingHouseholdsByHouseholdId", New Object() {householdId, stateWicId}, callback, asyncState)
        End Function
        
        Public Function EndGetEbtPendingHouseholdsByHouseholdId(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same String cast as the blocking method, so both paths return identical values.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetEbtPendingHouseholdsByHouseholdIdAsync(ByVal householdId As String, ByVal stateWicId As String)
            Me.GetEbtPendingHouseholdsByHouseholdIdAsync(householdId, stateWicId, Nothing)
        End Sub
        
        Public Overloads Sub GetEbtPendingHouseholdsByHouseholdIdAsync(ByVal householdId As String, ByVal stateWicId As String, ByVal userState As Object)
            If (Me.GetEbtPendingHouseholdsByHouseholdIdOperationCompleted Is Nothing) Then
                ' Assigning AddressOf to the field converts the handler to the field's delegate
                ' type, which the single Object parameter of the handler makes possible.
                Me.GetEbtPendingHouseholdsByHouseholdIdOperationCompleted = AddressOf Me.OnGetEbtPendingHouseholdsByHouseholdIdOperationCompleted
            End If
            ' userState stays on this side and comes back as UserState in the completion args. It
            ' is not sent in the request.
            Me.InvokeAsync("GetEbtPendingHouseholdsByHouseholdId", New Object() {householdId, stateWicId}, Me.GetEbtPendingHouseholdsByHouseholdIdOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetEbtPendingHouseholdsByHouseholdIdOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetEbtPendingHouseholdsByHouseholdIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Cancelled is True when the call was cancelled through CancelAsync with this
                ' call's userState, and the args then carry no usable result.
                RaiseEvent GetEbtPendingHouseholdsByHouseholdIdCompleted(Me, New GetEbtPendingHouseholdsByHouseholdIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetEbtActiveHouseholdChangeStateWic"& _ 
            "Ids", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetEbtActiveHouseholdChangeStateWicIds(ByVal householdId As String) As String
            ' Sends one argument element and returns one String, so element 0 of the reply is the
            ' whole result.
            Dim results() As Object = Me.Invoke("GetEbtActiveHouseholdChangeStateWicIds", New Object() {householdId})
            ' The String is not converted further, so any format or separator inside it is defined
            ' by the service.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetEbtActiveHouseholdChangeStateWicIds(ByVal householdId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' A one-element array, the same as the blocking call, matching the single parameter
            ' that GetEbtActiveHouseholdChangeStateWicIds declares.
            Return Me.BeginInvoke("GetEbtActiveHouseholdChangeStateWicIds", New Object() {householdId}, callback, asyncState)
        End Function
        
        Public Function EndGetEbtActiveHouseholdChangeStateWicIds(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks if the call is still running, then returns the decoded results for this
            ' operation.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetEbtActiveHouseholdChangeStateWicIdsAsync(ByVal householdId As String)
            Me.GetEbtActiveHouseholdChangeStateWicIdsAsync(householdId, Nothing)
        End Sub
        
        Public Overloads Sub GetEbtActiveHouseholdChangeStateWicIdsAsync(ByVal householdId As String, ByVal userState As Object)
            If (Me.GetEbtActiveHouseholdChangeStateWicIdsOperationCompleted Is Nothing) Then
                Me.GetEbtActiveHouseholdChangeStateWicIdsOperationCompleted = AddressOf Me.OnGetEbtActiveHouseholdChangeStateWicIdsOperationCompleted
            End If
            ' Passes the one-element array and the cached delegate, so completion is delivered to
            ' OnGetEbtActiveHouseholdChangeStateWicIdsOperationCompleted.
            Me.InvokeAsync("GetEbtActiveHouseholdChangeStateWicIds", New Object() {householdId}, Me.GetEbtActiveHouseholdChangeStateWicIdsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetEbtActiveHouseholdChangeStateWicIdsOperationCompleted(ByVal arg As Object)
            ' The event fires for success, failure and cancellation alike, and handlers tell these
            ' apart by Error and Cancelled.
            If (Not (Me.GetEbtActiveHouseholdChangeStateWicIdsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetEbtActiveHouseholdChangeStateWicIdsCompleted(Me, New GetEbtActiveHouseholdChangeStateWicIdsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation is a Sub: the SOAP response has no return element, no cast follows, and
        ''' success is signalled only by the absence of an exception.
        ''' </summary>
        <CompressionSoapExtensionAttribute()>  _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteEbtPendingFoodInstrumentItemD"& _ 
            "etails", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub DeleteEbtPendingFoodInstrumentItemDetails(ByVal householdId As String, ByVal transactionTypeId As String)
            ' The result array is discarded because a Sub operation carries no return element.
            Me.Invoke("DeleteEbtPendingFoodInstrumentItemDetails", New Object() {householdId, transactionTypeId})
        End Sub
        
        Public Function BeginDeleteEbtPendingFoodInstrumentItemDetails(ByVal householdId As String, ByVal transactionTypeId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Takes the same householdId and transactionTypeId pair as
            ' GetEbtPendingFoodInstrumentItemDetails, in the same order.
            Return Me.BeginInvoke("DeleteEbtPendingFoodInstrumentItemDetails", New Object() {householdId, transactionTypeId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Still required after BeginDeleteEbtPendingFoodInstrumentItemDetails, because a fault
        ''' from the delete is only rethrown here.
        ''' </summary>
        Public Sub EndDeleteEbtPendingFoodInstrumentItemDetails(ByVal asyncResult As System.IAsyncResult)
            ' The return value of EndInvoke is ignored. Only its blocking and its rethrow of a
            ' fault matter here.
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub DeleteEbtPendingFoodInstrumentItemDetailsAsync(ByVal householdId As String, ByVal transactionTypeId As String)
            ' Calls made this way report UserState as Nothing, so a handler cannot match a
            ' completion to a particular delete.
            Me.DeleteEbtPendingFoodInstrumentItemDetailsAsync(householdId, transactionTypeId, Nothing)
        End Sub
        
        Public Overloads Sub DeleteEbtPendingFoodInstrumentItemDetailsAsync(ByVal householdId As String, ByVal transactionTypeId As String, ByVal userState As Object)
            If (Me.DeleteEbtPendingFoodInstrumentItemDetailsOperationCompleted Is Nothing) Then
                Me.DeleteEbtPendingFoodInstrumentItemDetailsOperationCompleted = AddressOf Me.OnDeleteEbtPendingFoodInstrumentItemDetailsOperationCompleted
            End If
            ' The operation name selects the Sub above, so its SOAP attributes shape the request
            ' even though this method carries none.
            Me.InvokeAsync("DeleteEbtPendingFoodInstrumentItemDetails", New Object() {householdId, transactionTypeId}, Me.DeleteEbtPendingFoodInstrumentItemDetailsOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteEbtPendingFoodInstrumentItemDetailsOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteEbtPendingFoodInstrumentItemDetailsCompletedEvent) Is Nothing) Then
                ' The cast still targets InvokeCompletedEventArgs, but only Error, Cancelled and
                ' UserState are read from it, and Results goes unused.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A delete has no result, so plain AsyncCompletedEventArgs are raised. Handlers
                ' learn of success only from Error being Nothing and Cancelled being False.
                RaiseEvent DeleteEbtPendingFoodInstrumentItemDetailsCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The second argument, errorCode, is sent as a string element named errorCode beside
        ''' householdId.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteEbtPendingHouseholds", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Sub DeleteEbtPendingHouseholds(ByVal householdId As String, ByVal errorCode As String)
            ' No return value is read. A fault from the service surfaces as an exception from
            ' Invoke, the only failure signal this method gives.
            Me.Invoke("DeleteEbtPendingHouseholds", New Object() {householdId, errorCode})
        End Sub
        
        Public Function BeginDeleteEbtPendingHouseholds(ByVal householdId As String, ByVal errorCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The order householdId then errorCode must match DeleteEbtPendingHouseholds, or each
            ' value would be sent under the other's element name.
            Return Me.BeginInvoke("DeleteEbtPendingHouseholds", New Object() {householdId, errorCode}, callback, asyncState)
        End Function
        
        Public Sub EndDeleteEbtPendingHouseholds(ByVal asyncResult As System.IAsyncResult)
            ' Rethrows any fault from the delete. Skipping this call leaves a failure unobserved.
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub DeleteEbtPendingHouseholdsAsync(ByVal householdId As String, ByVal errorCode As String)
            Me.DeleteEbtPendingHouseholdsAsync(householdId, errorCode, Nothing)
        End Sub
        
        Public Overloads Sub DeleteEbtPendingHouseholdsAsync(ByVal householdId As String, ByVal errorCode As String, ByVal userState As Object)
            If (Me.DeleteEbtPendingHouseholdsOperationCompleted Is Nothing) Then
                Me.DeleteEbtPendingHouseholdsOperationCompleted = AddressOf Me.OnDeleteEbtPendingHouseholdsOperationCompleted
            End If
            ' The outcome of this delete reaches only handlers of
            ' DeleteEbtPendingHouseholdsCompleted, separate from the event of the other delete.
            Me.InvokeAsync("DeleteEbtPendingHouseholds", New Object() {householdId, errorCode}, Me.DeleteEbtPendingHouseholdsOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteEbtPendingHouseholdsOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteEbtPendingHouseholdsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' As with the other delete, success must be read from Error and Cancelled, because
                ' there is no payload.
                RaiseEvent DeleteEbtPendingHouseholdsCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' EBAccountId and EBTCardPanNbr become the request element names exactly as written,
        ''' capitals included.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetEBTCardAccount", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetEBTCardAccount(ByVal EBAccountId As String, ByVal EBTCardPanNbr As String) As String
            ' Arguments go in the order account id, then card number, matching the declared
            ' parameters.
            Dim results() As Object = Me.Invoke("GetEBTCardAccount", New Object() {EBAccountId, EBTCardPanNbr})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetEBTCardAccount(ByVal EBAccountId As String, ByVal EBTCardPanNbr As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetEBTCardAccount", New Object() {EBAccountId, EBTCardPanNbr}, callback, asyncState)
        End Function
        
        Public Function EndGetEBTCardAccount(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetEBTCardAccountAsync(ByVal EBAccountId As String, ByVal EBTCardPanNbr As String)
            Me.GetEBTCardAccountAsync(EBAccountId, EBTCardPanNbr, Nothing)
        End Sub
        
        Public Overloads Sub GetEBTCardAccountAsync(ByVal EBAccountId As String, ByVal EBTCardPanNbr As String, ByVal userState As Object)
            If (Me.GetEBTCardAccountOperationCompleted Is Nothing) Then
                Me.GetEBTCardAccountOperationCompleted = AddressOf Me.OnGetEBTCardAccountOperationCompleted
            End If
            ' Uses the same two-element array shape as GetEBTCardAccount. InvokeAsync resolves the
            ' SOAP settings from that method, not from this one.
            Me.InvokeAsync("GetEBTCardAccount", New Object() {EBAccountId, EBTCardPanNbr}, Me.GetEBTCardAccountOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetEBTCardAccountOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetEBTCardAccountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Callers read the String result from GetEBTCardAccountCompletedEventArgs after
                ' checking Error.
                RaiseEvent GetEBTCardAccountCompleted(Me, New GetEBTCardAccountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Four parameters, one of them a Boolean. GetAlternateCards is serialized as an XML
        ''' boolean element written as true or false.
        ''' </summary>
        <CompressionSoapExtensionAttribute()>  _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetEBTCardHistory", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetEBTCardHistory(ByVal UserID As String, ByVal ComputerName As String, ByVal HouseHoldID As String, ByVal GetAlternateCards As Boolean) As String
            ' Four arguments in declared order. A Boolean is boxed into the object array, so it is
            ' never Nothing.
            Dim results() As Object = Me.Invoke("GetEBTCardHistory", New Object() {UserID, ComputerName, HouseHoldID, GetAlternateCards})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The Boolean is boxed like the other arguments. callback and asyncState stay local and
        ''' are never sent to the service.
        ''' </summary>
        Public Function BeginGetEBTCardHistory(ByVal UserID As String, ByVal ComputerName As String, ByVal HouseHoldID As String, ByVal GetAlternateCards As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Boolean is passed by value, so a later change to the caller's variable does not
            ' affect the request already started.
            Return Me.BeginInvoke("GetEBTCardHistory", New Object() {UserID, ComputerName, HouseHoldID, GetAlternateCards}, callback, asyncState)
        End Function
        
        Public Function EndGetEBTCardHistory(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the history call ends and rethrows its fault. Element 0 then holds the
            ' String returned by the service.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState, so this call cannot be cancelled individually
        ''' through CancelAsync.
        ''' </summary>
        Public Overloads Sub GetEBTCardHistoryAsync(ByVal UserID As String, ByVal ComputerName As String, ByVal HouseHoldID As String, ByVal GetAlternateCards As Boolean)
            ' Arguments are forwarded in unchanged order, so the Boolean stays fourth, as in the
            ' blocking and Begin methods.
            Me.GetEBTCardHistoryAsync(UserID, ComputerName, HouseHoldID, GetAlternateCards, Nothing)
        End Sub
        
    End Class
    
End Namespace
