' Client-side calls to a remote participant web service. The operations cover EBT card signatures,
' account balance loads, benefit messages, resolving pending EBT work for a household, food
' instrument item details, enrollee lookup by county and WIC banking images. Each operation comes
' in up to three shapes, and all of them go through the inherited SoapHttpClientProtocol: a
' blocking call through Invoke, a Begin/End pair through BeginInvoke and EndInvoke, and an
' event-based Async pair through InvokeAsync that later raises a Completed event. Every shape
' passes the same operation name string, which the base class uses to find the SOAP attributes on
' the blocking method, so the wire format and the compression extension are declared once per
' operation. The only state used here is one completion delegate per Async operation, created on
' first use, plus any event handlers callers attach.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
Imports WicWeb.CompressionUtility


Namespace ParticipantServices
    
    Partial Public Class ParticipantServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveEBTCardSignature", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function SaveEBTCardSignature(ByVal agencyID As String, ByVal clinicID As String, ByVal stateWicID As String, ByVal firstName As String, ByVal lastName As String, ByVal proxyID As String, ByVal PAN As String, ByVal signature As String) As String
            ' Invoke looks up the SoapDocumentMethod attribute on the method with this name. It
            ' serializes the array by position as child elements of a wrapper element in the
            ' request namespace, then blocks until the reply arrives. A SOAP fault surfaces as a
            ' thrown SoapException. Keep the array order equal to the parameter list, because
            ' elements are matched by position, not by name.
            Dim results() As Object = Me.Invoke("SaveEBTCardSignature", New Object() {agencyID, clinicID, stateWicID, firstName, lastName, proxyID, PAN, signature})
            ' results(0) holds the deserialized return value. With no ByRef parameters nothing
            ' follows it. If the reply carries no value, CType turns Nothing into a Nothing
            ' string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveEBTCardSignature(ByVal agencyID As String, ByVal clinicID As String, ByVal stateWicID As String, ByVal firstName As String, ByVal lastName As String, ByVal proxyID As String, ByVal PAN As String, ByVal signature As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking and returns at once. The callback fires
            ' when the call ends, and EndSaveEBTCardSignature must then be called with the
            ' returned IAsyncResult to get the value or the exception.
            Return Me.BeginInvoke("SaveEBTCardSignature", New Object() {agencyID, clinicID, stateWicID, firstName, lastName, proxyID, PAN, signature}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveEBTCardSignature(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call is still running and rethrows any failure from the
            ' request, so errors appear here rather than in the Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveEBTCardSignatureAsync(ByVal agencyID As String, ByVal clinicID As String, ByVal stateWicID As String, ByVal firstName As String, ByVal lastName As String, ByVal proxyID As String, ByVal PAN As String, ByVal signature As String)
            ' Nothing as userState means a Completed handler cannot tell this call apart from
            ' other pending calls of the same operation.
            Me.SaveEBTCardSignatureAsync(agencyID, clinicID, stateWicID, firstName, lastName, proxyID, PAN, signature, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveEBTCardSignatureAsync(ByVal agencyID As String, ByVal clinicID As String, ByVal stateWicID As String, ByVal firstName As String, ByVal lastName As String, ByVal proxyID As String, ByVal PAN As String, ByVal signature As String, ByVal userState As Object)
            ' The delegate is created on the first Async call and reused after that, so every
            ' Async call of this operation is routed to the same handler method.
            If (Me.SaveEBTCardSignatureOperationCompleted Is Nothing) Then
                Me.SaveEBTCardSignatureOperationCompleted = AddressOf Me.OnSaveEBTCardSignatureOperationCompleted
            End If
            ' InvokeAsync returns immediately. When the reply or an error arrives, it calls the
            ' stored delegate with an InvokeCompletedEventArgs, posted to the synchronization
            ' context that was current when this call started. In a forms client that is the UI
            ' thread.
            Me.InvokeAsync("SaveEBTCardSignature", New Object() {agencyID, clinicID, stateWicID, firstName, lastName, proxyID, PAN, signature}, Me.SaveEBTCardSignatureOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the untyped base-class completion into the typed SaveEBTCardSignatureCompleted
        ''' event.
        ''' </summary>
        Private Sub OnSaveEBTCardSignatureOperationCompleted(ByVal arg As Object)
            ' SaveEBTCardSignatureCompletedEvent is the hidden backing field Visual Basic creates
            ' for the event. It is Nothing while no handler is attached, and the result is then
            ' dropped without building event arguments.
            If (Not (Me.SaveEBTCardSignatureCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState pass through unchanged. A failed call
                ' still raises the event with Error set instead of throwing, so handlers must
                ' check Error first.
                RaiseEvent SaveEBTCardSignatureCompleted(Me, New SaveEBTCardSignatureCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetEBTCardSignature", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetEBTCardSignature(ByVal stateWicID As String, ByVal PAN As String, ByVal createDate As String) As String
            ' createDate travels as a string, so its format is whatever the caller builds. Nothing
            ' here parses or checks it.
            Dim results() As Object = Me.Invoke("GetEBTCardSignature", New Object() {stateWicID, PAN, createDate})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetEBTCardSignature(ByVal stateWicID As String, ByVal PAN As String, ByVal createDate As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same message as GetEBTCardSignature, started without blocking. Pair it with
            ' EndGetEBTCardSignature to collect the string.
            Return Me.BeginInvoke("GetEBTCardSignature", New Object() {stateWicID, PAN, createDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetEBTCardSignature(ByVal asyncResult As System.IAsyncResult) As String
            ' Any exception from the request is rethrown here, not in the Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetEBTCardSignatureAsync(ByVal stateWicID As String, ByVal PAN As String, ByVal createDate As String)
            ' Delegates to the overload below with a Nothing userState.
            Me.GetEBTCardSignatureAsync(stateWicID, PAN, createDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetEBTCardSignatureAsync(ByVal stateWicID As String, ByVal PAN As String, ByVal createDate As String, ByVal userState As Object)
            ' Same lazy, one-time delegate setup as the other Async operations.
            If (Me.GetEBTCardSignatureOperationCompleted Is Nothing) Then
                Me.GetEBTCardSignatureOperationCompleted = AddressOf Me.OnGetEBTCardSignatureOperationCompleted
            End If
            ' The reply is delivered through GetEBTCardSignatureCompleted, not as a return value.
            Me.InvokeAsync("GetEBTCardSignature", New Object() {stateWicID, PAN, createDate}, Me.GetEBTCardSignatureOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetEBTCardSignatureOperationCompleted(ByVal arg As Object)
            ' Without subscribers the reply is discarded silently.
            If (Not (Me.GetEBTCardSignatureCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive the same object array the blocking call would read index 0
                ' from.
                RaiseEvent GetEBTCardSignatureCompleted(Me, New GetEBTCardSignatureCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/LoadEBTAccountBalance", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function LoadEBTAccountBalance(ByVal householdID As String, ByVal issuanceNumber As String, ByVal catSubcat As String, ByVal availQuantity As String, ByVal stateWicID As String, ByVal computerName As String, ByVal HouseholdChangeId As String, ByVal householdStateWicIdCollection As String, ByVal MinimalLoad As Boolean) As String
            ' MinimalLoad is the only non-string argument and is serialized as an XML boolean. The
            ' household state WIC ID collection travels as one string, so any list format inside
            ' it is fixed by the caller and the service, not here.
            Dim results() As Object = Me.Invoke("LoadEBTAccountBalance", New Object() {householdID, issuanceNumber, catSubcat, availQuantity, stateWicID, computerName, HouseholdChangeId, householdStateWicIdCollection, MinimalLoad})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginLoadEBTAccountBalance(ByVal householdID As String, ByVal issuanceNumber As String, ByVal catSubcat As String, ByVal availQuantity As String, ByVal stateWicID As String, ByVal computerName As String, ByVal HouseholdChangeId As String, ByVal householdStateWicIdCollection As String, ByVal MinimalLoad As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This array must match the one in LoadEBTAccountBalance element for element, because
            ' the same attribute metadata describes both.
            Return Me.BeginInvoke("LoadEBTAccountBalance", New Object() {householdID, issuanceNumber, catSubcat, availQuantity, stateWicID, computerName, HouseholdChangeId, householdStateWicIdCollection, MinimalLoad}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndLoadEBTAccountBalance(ByVal asyncResult As System.IAsyncResult) As String
            ' The balance reply comes back as a string, exactly as in the blocking form.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub LoadEBTAccountBalanceAsync(ByVal householdID As String, ByVal issuanceNumber As String, ByVal catSubcat As String, ByVal availQuantity As String, ByVal stateWicID As String, ByVal computerName As String, ByVal HouseholdChangeId As String, ByVal householdStateWicIdCollection As String, ByVal MinimalLoad As Boolean)
            ' Delegates to the overload below with a Nothing userState.
            Me.LoadEBTAccountBalanceAsync(householdID, issuanceNumber, catSubcat, availQuantity, stateWicID, computerName, HouseholdChangeId, householdStateWicIdCollection, MinimalLoad, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LoadEBTAccountBalanceAsync(ByVal householdID As String, ByVal issuanceNumber As String, ByVal catSubcat As String, ByVal availQuantity As String, ByVal stateWicID As String, ByVal computerName As String, ByVal HouseholdChangeId As String, ByVal householdStateWicIdCollection As String, ByVal MinimalLoad As Boolean, ByVal userState As Object)
            ' The delegate is set once and reused for every later call.
            If (Me.LoadEBTAccountBalanceOperationCompleted Is Nothing) Then
                Me.LoadEBTAccountBalanceOperationCompleted = AddressOf Me.OnLoadEBTAccountBalanceOperationCompleted
            End If
            ' All nine arguments are sent in the same order as the blocking call.
            Me.InvokeAsync("LoadEBTAccountBalance", New Object() {householdID, issuanceNumber, catSubcat, availQuantity, stateWicID, computerName, HouseholdChangeId, householdStateWicIdCollection, MinimalLoad}, Me.LoadEBTAccountBalanceOperationCompleted, userState)
        End Sub
        
        Private Sub OnLoadEBTAccountBalanceOperationCompleted(ByVal arg As Object)
            ' Raises LoadEBTAccountBalanceCompleted only when a handler is attached.
            If (Not (Me.LoadEBTAccountBalanceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LoadEBTAccountBalanceCompleted(Me, New LoadEBTAccountBalanceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveEBTBenefitMessage", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function SaveEBTBenefitMessage(ByVal actionCode As String, ByVal recipientNumber As String, ByVal startDate As String, ByVal expireDate As String, ByVal issuanceNumber As String, ByVal clinicId As String, ByVal numberOfRxItems As String, ByVal dsScriptItemsXML As String, ByVal computerName As String) As String
            ' dsScriptItemsXML and numberOfRxItems are both plain strings. They are sent as given,
            ' and nothing here checks that the count matches the items inside the XML.
            Dim results() As Object = Me.Invoke("SaveEBTBenefitMessage", New Object() {actionCode, recipientNumber, startDate, expireDate, issuanceNumber, clinicId, numberOfRxItems, dsScriptItemsXML, computerName})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveEBTBenefitMessage(ByVal actionCode As String, ByVal recipientNumber As String, ByVal startDate As String, ByVal expireDate As String, ByVal issuanceNumber As String, ByVal clinicId As String, ByVal numberOfRxItems As String, ByVal dsScriptItemsXML As String, ByVal computerName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same argument order as SaveEBTBenefitMessage, started without blocking.
            Return Me.BeginInvoke("SaveEBTBenefitMessage", New Object() {actionCode, recipientNumber, startDate, expireDate, issuanceNumber, clinicId, numberOfRxItems, dsScriptItemsXML, computerName}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveEBTBenefitMessage(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any request failure and returns the service's string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveEBTBenefitMessageAsync(ByVal actionCode As String, ByVal recipientNumber As String, ByVal startDate As String, ByVal expireDate As String, ByVal issuanceNumber As String, ByVal clinicId As String, ByVal numberOfRxItems As String, ByVal dsScriptItemsXML As String, ByVal computerName As String)
            ' Delegates to the overload below with a Nothing userState.
            Me.SaveEBTBenefitMessageAsync(actionCode, recipientNumber, startDate, expireDate, issuanceNumber, clinicId, numberOfRxItems, dsScriptItemsXML, computerName, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveEBTBenefitMessageAsync(ByVal actionCode As String, ByVal recipientNumber As String, ByVal startDate As String, ByVal expireDate As String, ByVal issuanceNumber As String, ByVal clinicId As String, ByVal numberOfRxItems As String, ByVal dsScriptItemsXML As String, ByVal computerName As String, ByVal userState As Object)
            ' Lazy, one-time delegate setup, shared by all Async calls of this operation.
            If (Me.SaveEBTBenefitMessageOperationCompleted Is Nothing) Then
                Me.SaveEBTBenefitMessageOperationCompleted = AddressOf Me.OnSaveEBTBenefitMessageOperationCompleted
            End If
            ' The completion is delivered through SaveEBTBenefitMessageCompleted.
            Me.InvokeAsync("SaveEBTBenefitMessage", New Object() {actionCode, recipientNumber, startDate, expireDate, issuanceNumber, clinicId, numberOfRxItems, dsScriptItemsXML, computerName}, Me.SaveEBTBenefitMessageOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveEBTBenefitMessageOperationCompleted(ByVal arg As Object)
            ' No handler means no event arguments are built and the reply is dropped.
            If (Not (Me.SaveEBTBenefitMessageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveEBTBenefitMessageCompleted(Me, New SaveEBTBenefitMessageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/ResolveEBTPending", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function ResolveEBTPending(ByVal householdID As String) As String
            ' Takes only the household ID. The service's string reply is returned without
            ' interpretation.
            Dim results() As Object = Me.Invoke("ResolveEBTPending", New Object() {householdID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginResolveEBTPending(ByVal householdID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form; finish it with EndResolveEBTPending.
            Return Me.BeginInvoke("ResolveEBTPending", New Object() {householdID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndResolveEBTPending(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the call if needed and rethrows its failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ResolveEBTPendingAsync(ByVal householdID As String)
            ' Delegates to the overload below with a Nothing userState.
            Me.ResolveEBTPendingAsync(householdID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ResolveEBTPendingAsync(ByVal householdID As String, ByVal userState As Object)
            ' Lazy, one-time delegate setup for this operation.
            If (Me.ResolveEBTPendingOperationCompleted Is Nothing) Then
                Me.ResolveEBTPendingOperationCompleted = AddressOf Me.OnResolveEBTPendingOperationCompleted
            End If
            ' The single household ID is still wrapped in an array, since InvokeAsync always takes
            ' the parameters as an object array.
            Me.InvokeAsync("ResolveEBTPending", New Object() {householdID}, Me.ResolveEBTPendingOperationCompleted, userState)
        End Sub
        
        Private Sub OnResolveEBTPendingOperationCompleted(ByVal arg As Object)
            ' Raises ResolveEBTPendingCompleted only when a handler is attached.
            If (Not (Me.ResolveEBTPendingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ResolveEBTPendingCompleted(Me, New ResolveEBTPendingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/ResolveEBTPendingVoid", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function ResolveEBTPendingVoid(ByVal householdID As String, ByVal changeHouseholdId As String) As Boolean
            ' Unlike ResolveEBTPending, this operation also sends changeHouseholdId and answers
            ' with a Boolean instead of a string.
            Dim results() As Object = Me.Invoke("ResolveEBTPendingVoid", New Object() {householdID, changeHouseholdId})
            ' If results(0) were Nothing, CType would yield False, the same as a real False reply.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginResolveEBTPendingVoid(ByVal householdID As String, ByVal changeHouseholdId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form with the same two IDs, in the same order.
            Return Me.BeginInvoke("ResolveEBTPendingVoid", New Object() {householdID, changeHouseholdId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndResolveEBTPendingVoid(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same Boolean conversion as the blocking form, applied after EndInvoke.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ResolveEBTPendingVoidAsync(ByVal householdID As String, ByVal changeHouseholdId As String)
            ' Delegates to the overload below with a Nothing userState.
            Me.ResolveEBTPendingVoidAsync(householdID, changeHouseholdId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ResolveEBTPendingVoidAsync(ByVal householdID As String, ByVal changeHouseholdId As String, ByVal userState As Object)
            ' Lazy, one-time delegate setup for this operation.
            If (Me.ResolveEBTPendingVoidOperationCompleted Is Nothing) Then
                Me.ResolveEBTPendingVoidOperationCompleted = AddressOf Me.OnResolveEBTPendingVoidOperationCompleted
            End If
            ' The Boolean answer arrives in the completed event's results, not as a return value.
            Me.InvokeAsync("ResolveEBTPendingVoid", New Object() {householdID, changeHouseholdId}, Me.ResolveEBTPendingVoidOperationCompleted, userState)
        End Sub
        
        Private Sub OnResolveEBTPendingVoidOperationCompleted(ByVal arg As Object)
            ' Raises ResolveEBTPendingVoidCompleted only when a handler is attached.
            If (Not (Me.ResolveEBTPendingVoidCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ResolveEBTPendingVoidCompleted(Me, New ResolveEBTPendingVoidCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveFoodInstrumentItemDetails", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function SaveFoodInstrumentItemDetails(ByVal dsEBTBenefitMessageXML As String, ByVal blnPendingTableWrite As Boolean) As Object
            ' blnPendingTableWrite is sent as an XML boolean next to the benefit message XML
            ' string.
            Dim results() As Object = Me.Invoke("SaveFoodInstrumentItemDetails", New Object() {dsEBTBenefitMessageXML, blnPendingTableWrite})
            ' The declared return type is Object, so CType only widens here. The runtime type of
            ' the value depends on how the reply element deserializes, so callers have to test it
            ' before use.
            Return CType(results(0),Object)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveFoodInstrumentItemDetails(ByVal dsEBTBenefitMessageXML As String, ByVal blnPendingTableWrite As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of SaveFoodInstrumentItemDetails.
            Return Me.BeginInvoke("SaveFoodInstrumentItemDetails", New Object() {dsEBTBenefitMessageXML, blnPendingTableWrite}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveFoodInstrumentItemDetails(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the same untyped Object as the blocking form.
            Return CType(results(0),Object)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveFoodInstrumentItemDetailsAsync(ByVal dsEBTBenefitMessageXML As String, ByVal blnPendingTableWrite As Boolean)
            ' Delegates to the overload below with a Nothing userState.
            Me.SaveFoodInstrumentItemDetailsAsync(dsEBTBenefitMessageXML, blnPendingTableWrite, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveFoodInstrumentItemDetailsAsync(ByVal dsEBTBenefitMessageXML As String, ByVal blnPendingTableWrite As Boolean, ByVal userState As Object)
            ' Lazy, one-time delegate setup for this operation.
            If (Me.SaveFoodInstrumentItemDetailsOperationCompleted Is Nothing) Then
                Me.SaveFoodInstrumentItemDetailsOperationCompleted = AddressOf Me.OnSaveFoodInstrumentItemDetailsOperationCompleted
            End If
            ' The XML string and flag are sent in the same order as the blocking call.
            Me.InvokeAsync("SaveFoodInstrumentItemDetails", New Object() {dsEBTBenefitMessageXML, blnPendingTableWrite}, Me.SaveFoodInstrumentItemDetailsOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveFoodInstrumentItemDetailsOperationCompleted(ByVal arg As Object)
            ' Raises SaveFoodInstrumentItemDetailsCompleted only when a handler is attached.
            If (Not (Me.SaveFoodInstrumentItemDetailsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveFoodInstrumentItemDetailsCompleted(Me, New SaveFoodInstrumentItemDetailsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/LoadEnrolleesByCounty"& _ 
            "Municipality", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function LoadEnrolleesByCountyMunicipality(ByVal agencyId As String, ByVal clinicId As String, ByVal state As String, ByVal countys As String) As String
            ' The SOAP action in the attribute above is split over two lines and joined with &,
            ' and the joined text must still equal the service action. countys is sent as one
            ' string, so any separator between several counties is the caller's choice.
            Dim results() As Object = Me.Invoke("LoadEnrolleesByCountyMunicipality", New Object() {agencyId, clinicId, state, countys})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginLoadEnrolleesByCountyMunicipality(ByVal agencyId As String, ByVal clinicId As String, ByVal state As String, ByVal countys As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form, with the same four arguments in the same order.
            Return Me.BeginInvoke("LoadEnrolleesByCountyMunicipality", New Object() {agencyId, clinicId, state, countys}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndLoadEnrolleesByCountyMunicipality(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the enrollee reply as a string after rethrowing any failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub LoadEnrolleesByCountyMunicipalityAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal state As String, ByVal countys As String)
            ' Delegates to the overload below with a Nothing userState.
            Me.LoadEnrolleesByCountyMunicipalityAsync(agencyId, clinicId, state, countys, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LoadEnrolleesByCountyMunicipalityAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal state As String, ByVal countys As String, ByVal userState As Object)
            ' Lazy, one-time delegate setup for this operation.
            If (Me.LoadEnrolleesByCountyMunicipalityOperationCompleted Is Nothing) Then
                Me.LoadEnrolleesByCountyMunicipalityOperationCompleted = AddressOf Me.OnLoadEnrolleesByCountyMunicipalityOperationCompleted
            End If
            ' The reply is delivered through LoadEnrolleesByCountyMunicipalityCompleted.
            Me.InvokeAsync("LoadEnrolleesByCountyMunicipality", New Object() {agencyId, clinicId, state, countys}, Me.LoadEnrolleesByCountyMunicipalityOperationCompleted, userState)
        End Sub
        
        Private Sub OnLoadEnrolleesByCountyMunicipalityOperationCompleted(ByVal arg As Object)
            ' Without subscribers the reply is dropped.
            If (Not (Me.LoadEnrolleesByCountyMunicipalityCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LoadEnrolleesByCountyMunicipalityCompleted(Me, New LoadEnrolleesByCountyMunicipalityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetWICBankingImage", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetWICBankingImage(ByVal sCheckNumber As String, ByVal dtPaidDate As Date, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByRef FrontSide() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByRef BackSide() As Byte, ByRef Err As String) As Integer
            ' FrontSide, BackSide and Err are ByRef, so they are sent with the request and also
            ' read back from the reply. Whatever arrays the caller passes in go out as base64
            ' elements.
            Dim results() As Object = Me.Invoke("GetWICBankingImage", New Object() {sCheckNumber, dtPaidDate, FrontSide, BackSide, Err})
            ' After the return value, Invoke lists the ByRef values in declaration order: index 1
            ' is FrontSide, 2 is BackSide and 3 is Err. Reordering the parameters would shift
            ' these indexes.
            FrontSide = CType(results(1),Byte())
            BackSide = CType(results(2),Byte())
            ' The error text comes back in Err rather than as an exception, so a caller checks
            ' both Err and the return value.
            Err = CType(results(3),String)
            ' The Integer result is read last, after all ByRef values have been assigned.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Function BeginGetWICBankingImage(ByVal sCheckNumber As String, ByVal dtPaidDate As Date, ByVal FrontSide() As Byte, ByVal BackSide() As Byte, ByVal Err As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form takes the three ByRef values ByVal, since here they only go out with
            ' the request. Their returned copies come back through EndGetWICBankingImage.
            Return Me.BeginInvoke("GetWICBankingImage", New Object() {sCheckNumber, dtPaidDate, FrontSide, BackSide, Err}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetWICBankingImage(ByVal asyncResult As System.IAsyncResult, ByRef FrontSide() As Byte, ByRef BackSide() As Byte, ByRef Err As String) As Integer
            ' EndInvoke returns the same layout as Invoke: index 0 is the return value and indexes
            ' 1 to 3 are the ByRef values.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            FrontSide = CType(results(1),Byte())
            BackSide = CType(results(2),Byte())
            ' Err is filled from index 3 just as in the blocking form.
            Err = CType(results(3),String)
            Return CType(results(0),Integer)
        End Function
        
    End Class
    
End Namespace
