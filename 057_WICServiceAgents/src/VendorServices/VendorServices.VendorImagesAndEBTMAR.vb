' Exposes vendor-image, EBT and MAR operations of a SOAP web service as client methods on a
' partial proxy class derived from SoapHttpClientProtocol. An operation can appear in three forms:
' a blocking method that calls Invoke, a Begin/End pair built on BeginInvoke and EndInvoke, and an
' event-based Async method that calls InvokeAsync and later raises a Completed event through a
' private handler. Each form packs its arguments into an object array in parameter order, names
' the operation with a string that must match a proxy method carrying the SOAP attribute, and
' reads the single string reply from element zero of the returned array. The per-operation
' completion delegates are created on first asynchronous use and reused afterwards, and each End
' call must receive the IAsyncResult returned by its own Begin call.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VendorServices
    
    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Function BeginSaveVendorImageAndOccurence(ByVal pVendorEventXml As String, ByVal pFollowupActivityXml As String, ByVal pVendorImageXml As String, ByVal pModifyUserId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the request and returns at once without waiting for the reply. The values are
            ' bound to the service parameters by position, so the array order must match the
            ' parameter order exactly. For example, swapping pVendorEventXml and
            ' pFollowupActivityXml would send each XML string to the other parameter. The callback
            ' runs when the reply arrives, and asyncState comes back on the IAsyncResult.
            Return Me.BeginInvoke("SaveVendorImageAndOccurence", New Object() {pVendorEventXml, pFollowupActivityXml, pVendorImageXml, pModifyUserId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveVendorImageAndOccurence(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke blocks until the call started by the matching Begin method finishes. If
            ' that call failed, for example with a SOAP fault, the error is rethrown here instead
            ' of a result being returned.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The service returns one value, so the result array holds only the string reply, at
            ' index zero.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveVendorImageAndOccurenceAsync(ByVal pVendorEventXml As String, ByVal pFollowupActivityXml As String, ByVal pVendorImageXml As String, ByVal pModifyUserId As String)
            ' Forwards with Nothing as userState. The protocol tracks pending event-based calls by
            ' their userState, so overlapping calls made through this overload share one key.
            ' Callers that need concurrent calls must use the other overload with distinct state
            ' objects.
            Me.SaveVendorImageAndOccurenceAsync(pVendorEventXml, pFollowupActivityXml, pVendorImageXml, pModifyUserId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveVendorImageAndOccurenceAsync(ByVal pVendorEventXml As String, ByVal pFollowupActivityXml As String, ByVal pVendorImageXml As String, ByVal pModifyUserId As String, ByVal userState As Object)
            ' The completion delegate is built once per proxy instance and stored, so later calls
            ' reuse it instead of allocating a new one each time.
            If (Me.SaveVendorImageAndOccurenceOperationCompleted Is Nothing) Then
                Me.SaveVendorImageAndOccurenceOperationCompleted = AddressOf Me.OnSaveVendorImageAndOccurenceOperationCompleted
            End If
            ' InvokeAsync returns without waiting. When the reply arrives, the completion is
            ' posted through the synchronization context that was current at this call, so a UI
            ' caller receives the event on its own thread.
            Me.InvokeAsync("SaveVendorImageAndOccurence", New Object() {pVendorEventXml, pFollowupActivityXml, pVendorImageXml, pModifyUserId}, Me.SaveVendorImageAndOccurenceOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Takes the completion as a plain Object because it is called through the
        ''' SendOrPostCallback delegate passed to InvokeAsync. It converts that object back and
        ''' re-raises it as this operation's typed event.
        ''' </summary>
        Private Sub OnSaveVendorImageAndOccurenceOperationCompleted(ByVal arg As Object)
            ' SaveVendorImageAndOccurenceCompletedEvent is the hidden delegate field that VB
            ' generates behind the event. Testing it skips the cast and the allocation when no
            ' handler is attached.
            If (Not (Me.SaveVendorImageAndOccurenceCompletedEvent) Is Nothing) Then
                ' arg is the InvokeCompletedEventArgs that InvokeAsync hands to the completion
                ' delegate. Any other object would fail here with InvalidCastException.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed through unchanged, so handlers must check them
                ' before they rely on the results array.
                RaiseEvent SaveVendorImageAndOccurenceCompleted(Me, New SaveVendorImageAndOccurenceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveVendorImage", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveVendorImage(ByVal pVendorImageXml As String, ByVal pModifyUserId As String) As String
            ' Blocks the calling thread for the whole round trip. The string must equal this
            ' method's name so the protocol can find its SOAP attribute, and the two values travel
            ' in the order image XML, then user id.
            Dim results() As Object = Me.Invoke("SaveVendorImage", New Object() {pVendorImageXml, pModifyUserId})
            ' A single string reply arrives as the only element of the results array. Any
            ' transport or SOAP error has already been thrown by Invoke before this line runs.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveVendorImage(ByVal pVendorImageXml As String, ByVal pModifyUserId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two values, in the same order as the blocking call. Pass the returned
            ' IAsyncResult to EndSaveVendorImage to collect the reply or the error.
            Return Me.BeginInvoke("SaveVendorImage", New Object() {pVendorImageXml, pModifyUserId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveVendorImage(ByVal asyncResult As System.IAsyncResult) As String
            ' Passing an IAsyncResult from a different Begin method or proxy instance is not valid
            ' for this call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Reads the reply string from slot zero, the same way the blocking form does.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveVendorImageAsync(ByVal pVendorImageXml As String, ByVal pModifyUserId As String)
            ' Uses Nothing as the state, so only one such call should be pending at a time through
            ' this overload.
            Me.SaveVendorImageAsync(pVendorImageXml, pModifyUserId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveVendorImageAsync(ByVal pVendorImageXml As String, ByVal pModifyUserId As String, ByVal userState As Object)
            ' Created lazily on the first asynchronous save and kept for the life of the proxy.
            If (Me.SaveVendorImageOperationCompleted Is Nothing) Then
                Me.SaveVendorImageOperationCompleted = AddressOf Me.OnSaveVendorImageOperationCompleted
            End If
            ' The protocol stores userState with the pending call and returns it in the completion
            ' arguments, so a caller can match replies to requests.
            Me.InvokeAsync("SaveVendorImage", New Object() {pVendorImageXml, pModifyUserId}, Me.SaveVendorImageOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per completed SaveVendorImageAsync call, after the reply, error or
        ''' cancellation is known.
        ''' </summary>
        Private Sub OnSaveVendorImageOperationCompleted(ByVal arg As Object)
            ' No listeners means nothing needs to be built, so the method simply returns.
            If (Not (Me.SaveVendorImageCompletedEvent) Is Nothing) Then
                ' The cast relies on InvokeAsync always supplying this argument type to the
                ' delegate set above.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the results, error, cancel flag and user state into the typed arguments
                ' that subscribers of SaveVendorImageCompleted read.
                RaiseEvent SaveVendorImageCompleted(Me, New SaveVendorImageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorImages", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetVendorImages(ByVal pVendorIds As String, ByVal pEventTypeIds As String, ByVal pOccurenceIds As String, ByVal pAddedDate As Object, ByVal pStartDate As Object, ByVal pEndDate As Object, ByVal pLoadImageData As Object) As String
            ' Sends seven values in a fixed order: three strings followed by four Object-typed
            ' values. Because those four are typed Object, a caller may pass Nothing or a value of
            ' any type, and each is serialized with the type it has at run time. For example,
            ' ("1,2", Nothing, Nothing, Nothing, startDate, endDate, True) sends the two dates and
            ' the Boolean with their own XML types.
            Dim results() As Object = Me.Invoke("GetVendorImages", New Object() {pVendorIds, pEventTypeIds, pOccurenceIds, pAddedDate, pStartDate, pEndDate, pLoadImageData})
            ' The image query answers with one string, taken from the first slot.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetVendorImages(ByVal pVendorIds As String, ByVal pEventTypeIds As String, ByVal pOccurenceIds As String, ByVal pAddedDate As Object, ByVal pStartDate As Object, ByVal pEndDate As Object, ByVal pLoadImageData As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument array must list the values exactly as the blocking GetVendorImages
            ' does, because the same method description is used to serialize them.
            Return Me.BeginInvoke("GetVendorImages", New Object() {pVendorIds, pEventTypeIds, pOccurenceIds, pAddedDate, pStartDate, pEndDate, pLoadImageData}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVendorImages(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the query if it is still running, then rethrows its failure or returns its
            ' results array.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A string reply comes back in the first and only slot.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVendorImagesAsync(ByVal pVendorIds As String, ByVal pEventTypeIds As String, ByVal pOccurenceIds As String, ByVal pAddedDate As Object, ByVal pStartDate As Object, ByVal pEndDate As Object, ByVal pLoadImageData As Object)
            ' Forwards all seven filter values unchanged and adds Nothing as the state.
            Me.GetVendorImagesAsync(pVendorIds, pEventTypeIds, pOccurenceIds, pAddedDate, pStartDate, pEndDate, pLoadImageData, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVendorImagesAsync(ByVal pVendorIds As String, ByVal pEventTypeIds As String, ByVal pOccurenceIds As String, ByVal pAddedDate As Object, ByVal pStartDate As Object, ByVal pEndDate As Object, ByVal pLoadImageData As Object, ByVal userState As Object)
            ' The callback field is built on first use only, and later image queries share it.
            If (Me.GetVendorImagesOperationCompleted Is Nothing) Then
                Me.GetVendorImagesOperationCompleted = AddressOf Me.OnGetVendorImagesOperationCompleted
            End If
            ' Passes the seven values in the same order as the synchronous form. The stored
            ' delegate fires when the reply is in.
            Me.InvokeAsync("GetVendorImages", New Object() {pVendorIds, pEventTypeIds, pOccurenceIds, pAddedDate, pStartDate, pEndDate, pLoadImageData}, Me.GetVendorImagesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges the untyped protocol callback to the typed GetVendorImagesCompleted event.
        ''' </summary>
        Private Sub OnGetVendorImagesOperationCompleted(ByVal arg As Object)
            ' This check avoids creating event arguments when no handler has subscribed.
            If (Not (Me.GetVendorImagesCompletedEvent) Is Nothing) Then
                ' The object is the completion record that InvokeAsync produced for this call.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive the raw results along with Error and Cancelled, so they must
                ' test those before reading the reply.
                RaiseEvent GetVendorImagesCompleted(Me, New GetVendorImagesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetEBTMARVariables", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetEBTMARVariables() As String
            ' New Object(-1) {} is a zero-length array. VB array bounds are upper bounds, so -1
            ' gives no elements and the request carries no parameters.
            Dim results() As Object = Me.Invoke("GetEBTMARVariables", New Object(-1) {})
            ' Even with no inputs, the reply is a single string at index zero.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetEBTMARVariables(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the parameterless request. The empty array still has to be passed because
            ' BeginInvoke expects a parameter list.
            Return Me.BeginInvoke("GetEBTMARVariables", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetEBTMARVariables(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the call begun by BeginGetEBTMARVariables and surfaces any fault raised
            ' during it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The single string reply is taken from slot zero.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetEBTMARVariablesAsync()
            ' Forwards with no user state, which leaves this call keyed by Nothing while it is
            ' pending.
            Me.GetEBTMARVariablesAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetEBTMARVariablesAsync(ByVal userState As Object)
            ' Builds the completion delegate only if no earlier GetEBTMARVariablesAsync call has
            ' already created it.
            If (Me.GetEBTMARVariablesOperationCompleted Is Nothing) Then
                Me.GetEBTMARVariablesOperationCompleted = AddressOf Me.OnGetEBTMARVariablesOperationCompleted
            End If
            ' Sends the empty parameter list without waiting. The stored delegate receives the
            ' outcome later.
            Me.InvokeAsync("GetEBTMARVariables", New Object(-1) {}, Me.GetEBTMARVariablesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the protocol's completion object into the GetEBTMARVariablesCompleted event.
        ''' </summary>
        Private Sub OnGetEBTMARVariablesOperationCompleted(ByVal arg As Object)
            ' The event is raised only when at least one handler is attached to its backing field.
            If (Not (Me.GetEBTMARVariablesCompletedEvent) Is Nothing) Then
                ' InvokeAsync passes an InvokeCompletedEventArgs, so this cast matches what the
                ' delegate receives.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes Results, Error, Cancelled and UserState through unchanged to the typed
                ' arguments.
                RaiseEvent GetEBTMARVariablesCompleted(Me, New GetEBTMARVariablesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveEBTMARVariables", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveEBTMARVariables(ByVal dsXML As String) As String
            ' dsXML travels as the only parameter. This proxy sends the string as given and does
            ' not check its format.
            Dim results() As Object = Me.Invoke("SaveEBTMARVariables", New Object() {dsXML})
            ' The one-string reply is read from index zero.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveEBTMARVariables(ByVal dsXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the save with the single XML argument, which pairs with
            ' EndSaveEBTMARVariables.
            Return Me.BeginInvoke("SaveEBTMARVariables", New Object() {dsXML}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveEBTMARVariables(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the save finishes. A failure during the call is thrown here rather than
            ' at the Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The reply string is the first and only element.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveEBTMARVariablesAsync(ByVal dsXML As String)
            ' Adds Nothing as the state and delegates to the overload that does the work.
            Me.SaveEBTMARVariablesAsync(dsXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveEBTMARVariablesAsync(ByVal dsXML As String, ByVal userState As Object)
            ' Created on first use and reused for every later asynchronous save on this proxy.
            If (Me.SaveEBTMARVariablesOperationCompleted Is Nothing) Then
                Me.SaveEBTMARVariablesOperationCompleted = AddressOf Me.OnSaveEBTMARVariablesOperationCompleted
            End If
            ' Returns at once. The outcome of the save is delivered later through the delegate
            ' field set above.
            Me.InvokeAsync("SaveEBTMARVariables", New Object() {dsXML}, Me.SaveEBTMARVariablesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles completion of SaveEBTMARVariablesAsync and relays it to subscribers.
        ''' </summary>
        Private Sub OnSaveEBTMARVariablesOperationCompleted(ByVal arg As Object)
            ' With no subscribers, the completion is dropped after this check.
            If (Not (Me.SaveEBTMARVariablesCompletedEvent) Is Nothing) Then
                ' Recovers the typed completion record from the untyped callback argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers must check Error and Cancelled before they use the reply.
                RaiseEvent SaveEBTMARVariablesCompleted(Me, New SaveEBTMARVariablesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/CalculateEBTMAR", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function CalculateEBTMAR(ByVal overrideInterval As Boolean) As String
            ' The Boolean is boxed into the object array and serialized as an XML boolean. Calling
            ' CalculateEBTMAR(True) therefore sends a single true value.
            Dim results() As Object = Me.Invoke("CalculateEBTMAR", New Object() {overrideInterval})
            ' Whatever the calculation returns arrives as one string at index zero.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginCalculateEBTMAR(ByVal overrideInterval As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same single boxed flag as the blocking call. Keep the returned IAsyncResult for
            ' EndCalculateEBTMAR.
            Return Me.BeginInvoke("CalculateEBTMAR", New Object() {overrideInterval}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCalculateEBTMAR(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the calculation and rethrows any fault it produced.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Reads the string reply from the first slot.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CalculateEBTMARAsync(ByVal overrideInterval As Boolean)
            ' Forwards the flag with Nothing as the state object.
            Me.CalculateEBTMARAsync(overrideInterval, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CalculateEBTMARAsync(ByVal overrideInterval As Boolean, ByVal userState As Object)
            ' The delegate field is filled once, on the first asynchronous calculation.
            If (Me.CalculateEBTMAROperationCompleted Is Nothing) Then
                Me.CalculateEBTMAROperationCompleted = AddressOf Me.OnCalculateEBTMAROperationCompleted
            End If
            ' The flag is boxed the same way as in the synchronous call, and the userState is
            ' echoed back in the completion event.
            Me.InvokeAsync("CalculateEBTMAR", New Object() {overrideInterval}, Me.CalculateEBTMAROperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the raw completion into CalculateEBTMARCompleted for any subscribers.
        ''' </summary>
        Private Sub OnCalculateEBTMAROperationCompleted(ByVal arg As Object)
            ' This test reads VB's generated backing field for the CalculateEBTMARCompleted event.
            If (Not (Me.CalculateEBTMARCompletedEvent) Is Nothing) Then
                ' Cast of the completion record that InvokeAsync always supplies to this delegate.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed arguments carry the results array along with the error and cancel
                ' state.
                RaiseEvent CalculateEBTMARCompleted(Me, New CalculateEBTMARCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveNewMARs", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveNewMARs(ByVal dsXML As String, ByVal returnCurrentMars As Boolean) As String
            ' Two values are sent in this order: the XML string, then the boxed Boolean. For
            ' example, SaveNewMARs("<x/>", False) sends "<x/>" first and false second.
            Dim results() As Object = Me.Invoke("SaveNewMARs", New Object() {dsXML, returnCurrentMars})
            ' A single string comes back in slot zero. The proxy does not inspect what the
            ' returnCurrentMars flag changes in it.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveNewMARs(ByVal dsXML As String, ByVal returnCurrentMars As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument order is identical to the blocking form, because both are serialized
            ' from the same method description.
            Return Me.BeginInvoke("SaveNewMARs", New Object() {dsXML, returnCurrentMars}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveNewMARs(ByVal asyncResult As System.IAsyncResult) As String
            ' Call this only with the IAsyncResult from BeginSaveNewMARs. It returns the reply or
            ' throws the failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Takes the string reply from index zero.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveNewMARsAsync(ByVal dsXML As String, ByVal returnCurrentMars As Boolean)
            ' Supplies Nothing as userState, so overlapping saves should use the three-argument
            ' overload instead.
            Me.SaveNewMARsAsync(dsXML, returnCurrentMars, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveNewMARsAsync(ByVal dsXML As String, ByVal returnCurrentMars As Boolean, ByVal userState As Object)
            ' Lazily sets the shared completion delegate for SaveNewMARsAsync.
            If (Me.SaveNewMARsOperationCompleted Is Nothing) Then
                Me.SaveNewMARsOperationCompleted = AddressOf Me.OnSaveNewMARsOperationCompleted
            End If
            ' Starts the save and returns. The delegate runs once the reply, error or cancellation
            ' is known.
            Me.InvokeAsync("SaveNewMARs", New Object() {dsXML, returnCurrentMars}, Me.SaveNewMARsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relays the completed save to the SaveNewMARsCompleted event.
        ''' </summary>
        Private Sub OnSaveNewMARsOperationCompleted(ByVal arg As Object)
            ' The event arguments are built only if some handler is listening.
            If (Not (Me.SaveNewMARsCompletedEvent) Is Nothing) Then
                ' The delegate argument is the completion record produced by InvokeAsync.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied into the typed arguments
                ' without change.
                RaiseEvent SaveNewMARsCompleted(Me, New SaveNewMARsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetMARApprovals", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetMARApprovals() As String
            ' A parameterless request, so an empty object array is passed. The reply is still a
            ' single string.
            Dim results() As Object = Me.Invoke("GetMARApprovals", New Object(-1) {})
            ' The string reply comes from the one-element results array.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMARApprovals(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the request with no arguments. The returned handle must go to
            ' EndGetMARApprovals.
            Return Me.BeginInvoke("GetMARApprovals", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMARApprovals(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the call if needed and rethrows any error it hit.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Index zero holds the string reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMARApprovalsAsync()
            ' Forwards with Nothing as the state key.
            Me.GetMARApprovalsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMARApprovalsAsync(ByVal userState As Object)
            ' Builds the completion delegate on the first call only.
            If (Me.GetMARApprovalsOperationCompleted Is Nothing) Then
                Me.GetMARApprovalsOperationCompleted = AddressOf Me.OnGetMARApprovalsOperationCompleted
            End If
            ' Sends the empty parameter list asynchronously, and userState comes back with the
            ' result.
            Me.InvokeAsync("GetMARApprovals", New Object(-1) {}, Me.GetMARApprovalsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the protocol callback into the GetMARApprovalsCompleted event.
        ''' </summary>
        Private Sub OnGetMARApprovalsOperationCompleted(ByVal arg As Object)
            ' Skips all work when nothing is subscribed to the event.
            If (Not (Me.GetMARApprovalsCompletedEvent) Is Nothing) Then
                ' Recovers the completion record passed by InvokeAsync.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers receive the results together with the Error and Cancelled state.
                RaiseEvent GetMARApprovalsCompleted(Me, New GetMARApprovalsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveMARApprovals", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveMARApprovals(ByVal dsXML As String) As String
            ' dsXML is the only value sent. It is passed through as a plain string.
            Dim results() As Object = Me.Invoke("SaveMARApprovals", New Object() {dsXML})
            ' One string reply is returned from slot zero.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveMARApprovals(ByVal dsXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the approval save. Its result and any error are collected by
            ' EndSaveMARApprovals.
            Return Me.BeginInvoke("SaveMARApprovals", New Object() {dsXML}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveMARApprovals(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the save completes and rethrows any failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Reads the reply string at index zero.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveMARApprovalsAsync(ByVal dsXML As String)
            ' Delegates with a Nothing state, which allows only one such pending call to be told
            ' apart from another.
            Me.SaveMARApprovalsAsync(dsXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveMARApprovalsAsync(ByVal dsXML As String, ByVal userState As Object)
            ' Initializes the shared completion delegate the first time an asynchronous approval
            ' save is made.
            If (Me.SaveMARApprovalsOperationCompleted Is Nothing) Then
                Me.SaveMARApprovalsOperationCompleted = AddressOf Me.OnSaveMARApprovalsOperationCompleted
            End If
            ' Queues the save and returns. Completion arrives through the delegate set above.
            Me.InvokeAsync("SaveMARApprovals", New Object() {dsXML}, Me.SaveMARApprovalsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relays completion of SaveMARApprovalsAsync to its typed event.
        ''' </summary>
        Private Sub OnSaveMARApprovalsOperationCompleted(ByVal arg As Object)
            ' Tests the event's generated backing field for attached handlers.
            If (Not (Me.SaveMARApprovalsCompletedEvent) Is Nothing) Then
                ' The cast matches the argument type that InvokeAsync hands to this delegate.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are forwarded unchanged, so handlers must check them before
                ' using the reply.
                RaiseEvent SaveMARApprovalsCompleted(Me, New SaveMARApprovalsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/LoadMAROverride", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function LoadMAROverride(ByVal peerGroup As String, ByVal bOnlyZeroValues As Boolean) As String
            ' Sends the group string and then the boxed Boolean. For example, ("A", True)
            ' serializes "A" followed by true.
            Dim results() As Object = Me.Invoke("LoadMAROverride", New Object() {peerGroup, bOnlyZeroValues})
            ' The single string reply is read from index zero.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginLoadMAROverride(ByVal peerGroup As String, ByVal bOnlyZeroValues As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same order as the blocking call: peerGroup first, then bOnlyZeroValues.
            Return Me.BeginInvoke("LoadMAROverride", New Object() {peerGroup, bOnlyZeroValues}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndLoadMAROverride(ByVal asyncResult As System.IAsyncResult) As String
            ' Finishes the matching BeginLoadMAROverride call and throws any fault it produced.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The string reply is the first element of the results array.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub LoadMAROverrideAsync(ByVal peerGroup As String, ByVal bOnlyZeroValues As Boolean)
            ' Forwards both values with Nothing as the state object.
            Me.LoadMAROverrideAsync(peerGroup, bOnlyZeroValues, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LoadMAROverrideAsync(ByVal peerGroup As String, ByVal bOnlyZeroValues As Boolean, ByVal userState As Object)
            ' The completion delegate is created on first use and reused afterwards.
            If (Me.LoadMAROverrideOperationCompleted Is Nothing) Then
                Me.LoadMAROverrideOperationCompleted = AddressOf Me.OnLoadMAROverrideOperationCompleted
            End If
            ' Starts the load and returns. The outcome comes back through the stored delegate.
            Me.InvokeAsync("LoadMAROverride", New Object() {peerGroup, bOnlyZeroValues}, Me.LoadMAROverrideOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the raw completion into LoadMAROverrideCompleted for subscribers.
        ''' </summary>
        Private Sub OnLoadMAROverrideOperationCompleted(ByVal arg As Object)
            ' No handler means no event arguments are built.
            If (Not (Me.LoadMAROverrideCompletedEvent) Is Nothing) Then
                ' Recovers the InvokeCompletedEventArgs from the untyped callback argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the results, error, cancel flag and user state through to the typed
                ' arguments.
                RaiseEvent LoadMAROverrideCompleted(Me, New LoadMAROverrideCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetEBTNotification", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetEBTNotification() As String
            ' Takes no inputs, so an empty array is sent, and the call blocks until the reply
            ' arrives.
            Dim results() As Object = Me.Invoke("GetEBTNotification", New Object(-1) {})
            ' A single string reply is returned from slot zero.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetEBTNotification(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the parameterless request. Pass the returned handle to EndGetEBTNotification.
            Return Me.BeginInvoke("GetEBTNotification", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetEBTNotification(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for completion and rethrows any error raised during the call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Reads the string reply from the first slot.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetEBTNotificationAsync()
            ' Forwards with Nothing as the state to the overload that accepts a userState.
            Me.GetEBTNotificationAsync(Nothing)
        End Sub
        
    End Class
    
End Namespace
