' Client-side SOAP proxy members for a vendor web service: lookup data returned as DataSets, plus
' vendor SNAP events, violation classifications and violation types exchanged as strings or a
' DataSet. Each remote operation follows one shape: a blocking call through Invoke, a Begin/End
' pair for the IAsyncResult pattern, and a pair of event-based Async overloads whose completion
' callback raises a Completed event. Every call is routed by the method-name string handed to the
' base class, and the SOAPAction header and the request and response namespaces come from the
' SoapDocumentMethodAttribute on the method of that name. The event-based path relies on a
' per-operation callback field that is created on first use and reused for every later call.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VendorServices
    
    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Literal use with Wrapped style means the request body is a single element named after
        ''' the operation, in the RequestNamespace, holding one child per parameter, with no SOAP
        ''' encoding. The first attribute argument becomes the SOAPAction header. Every web method
        ''' in this file also carries CompressionSoapExtension, so whatever that extension adds runs
        ''' for this call as well.
        ''' </summary>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetFoodInstrumentTypeItemDescriptio"& _ 
            "nData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFoodInstrumentTypeItemDescriptionData() As System.Data.DataSet
            ' Invoke finds this method by the name string to read its SOAP attributes, so the
            ' string must stay identical to the method name if either is renamed. New Object(-1)
            ' {} has upper bound -1, so (-1) - 0 + 1 = 0 elements: the operation takes no
            ' arguments. A SOAP fault from the server surfaces here as an exception.
            Dim results() As Object = Me.Invoke("GetFoodInstrumentTypeItemDescriptionData", New Object(-1) {})
            ' The response's return value is always at index 0 of the results array; CType throws
            ' if the deserialized value is not a DataSet, and a missing return element comes back
            ' as Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking and returns an IAsyncResult at once; callback
        ''' runs when the response arrives, and asyncState is handed back on the result for the
        ''' caller's own use.
        ''' </summary>
        Public Function BeginGetFoodInstrumentTypeItemDescriptionData(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The method name and the empty argument array must match the synchronous call,
            ' because the same attribute lookup by name drives the message format.
            Return Me.BeginInvoke("GetFoodInstrumentTypeItemDescriptionData", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the request started by the matching Begin call finishes; it must receive
        ''' that exact IAsyncResult, and any fault or transport error from the call is raised here
        ''' rather than in Begin.
        ''' </summary>
        Public Function EndGetFoodInstrumentTypeItemDescriptionData(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' EndInvoke returns the same results layout as Invoke, so the return value is again
            ' element 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Convenience overload that starts the call with no user state, so a Completed handler
        ''' receives Nothing as UserState.
        ''' </summary>
        Public Overloads Sub GetFoodInstrumentTypeItemDescriptionDataAsync()
            Me.GetFoodInstrumentTypeItemDescriptionDataAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is how callers tell overlapping calls apart in the Completed handler and is
        ''' the key CancelAsync uses; each call that is outstanding at the same time needs its own
        ''' distinct state object.
        ''' </summary>
        Public Overloads Sub GetFoodInstrumentTypeItemDescriptionDataAsync(ByVal userState As Object)
            ' The completion delegate is created only on the first asynchronous call and kept in
            ' the class field, so later calls reuse one delegate instance instead of allocating a
            ' new one each time.
            If (Me.GetFoodInstrumentTypeItemDescriptionDataOperationCompleted Is Nothing) Then
                Me.GetFoodInstrumentTypeItemDescriptionDataOperationCompleted = AddressOf Me.OnGetFoodInstrumentTypeItemDescriptionDataOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context, so the completion
            ' delegate is later posted back there, for example to the UI thread of a forms client.
            Me.InvokeAsync("GetFoodInstrumentTypeItemDescriptionData", New Object(-1) {}, Me.GetFoodInstrumentTypeItemDescriptionDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs on the captured context once the request ends; arg is the framework's
        ''' InvokeCompletedEventArgs, which carries results, error, cancellation flag and user
        ''' state.
        ''' </summary>
        Private Sub OnGetFoodInstrumentTypeItemDescriptionDataOperationCompleted(ByVal arg As Object)
            ' The hidden event backing field is Nothing when no handler is attached, so this check
            ' skips building event arguments that nobody would receive.
            If (Not (Me.GetFoodInstrumentTypeItemDescriptionDataCompletedEvent) Is Nothing) Then
                ' The cast holds because this method is only ever used as the completion callback
                ' of InvokeAsync, which supplies InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState pass through unchanged, so a handler
                ' must look at Error and Cancelled itself before relying on the results.
                RaiseEvent GetFoodInstrumentTypeItemDescriptionDataCompleted(Me, New GetFoodInstrumentTypeItemDescriptionDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same attribute layout as the first operation; only the SOAPAction URI and the method
        ''' name differ, and the two must keep naming the same operation.
        ''' </summary>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetQuartersBasisData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetQuartersBasisData() As System.Data.DataSet
            ' No arguments are sent; the DataSet in the response is rebuilt on the client from the
            ' schema and data the service returns.
            Dim results() As Object = Me.Invoke("GetQuartersBasisData", New Object(-1) {})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Begin half of the IAsyncResult pair; pair each call with one EndGetQuartersBasisData
        ''' using the returned IAsyncResult.
        ''' </summary>
        Public Function BeginGetQuartersBasisData(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetQuartersBasisData", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits for completion, rethrows any failure from the call, then casts element 0 of the
        ''' results to a DataSet.
        ''' </summary>
        Public Function EndGetQuartersBasisData(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as user state, so only one such call can be told apart in the handler at
        ''' a time.
        ''' </summary>
        Public Overloads Sub GetQuartersBasisDataAsync()
            Me.GetQuartersBasisDataAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Shares the lazily created completion delegate field with every other asynchronous call
        ''' to this operation.
        ''' </summary>
        Public Overloads Sub GetQuartersBasisDataAsync(ByVal userState As Object)
            If (Me.GetQuartersBasisDataOperationCompleted Is Nothing) Then
                Me.GetQuartersBasisDataOperationCompleted = AddressOf Me.OnGetQuartersBasisDataOperationCompleted
            End If
            Me.InvokeAsync("GetQuartersBasisData", New Object(-1) {}, Me.GetQuartersBasisDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetQuartersBasisDataCompleted only when a handler is attached; otherwise the
        ''' finished call is silently dropped.
        ''' </summary>
        Private Sub OnGetQuartersBasisDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetQuartersBasisDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetQuartersBasisDataCompleted(Me, New GetQuartersBasisDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The attribute order is reversed from the neighbouring methods, which changes nothing:
        ''' both attributes apply to this method regardless of their order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetPathCostNeutralityData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetPathCostNeutralityData() As System.Data.DataSet
            ' Parameterless request; the DataSet result is read from the first element of the
            ' results array.
            Dim results() As Object = Me.Invoke("GetPathCostNeutralityData", New Object(-1) {})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Non-blocking start of the same operation; the callback receives the IAsyncResult that
        ''' EndGetPathCostNeutralityData later needs.
        ''' </summary>
        Public Function BeginGetPathCostNeutralityData(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPathCostNeutralityData", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must be called exactly once per Begin call to collect the DataSet or the exception the
        ''' call produced.
        ''' </summary>
        Public Function EndGetPathCostNeutralityData(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GetPathCostNeutralityDataAsync()
            Me.GetPathCostNeutralityDataAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' userState flows through InvokeAsync into the completed event arguments, so the handler
        ''' can match this result to its request.
        ''' </summary>
        Public Overloads Sub GetPathCostNeutralityDataAsync(ByVal userState As Object)
            If (Me.GetPathCostNeutralityDataOperationCompleted Is Nothing) Then
                Me.GetPathCostNeutralityDataOperationCompleted = AddressOf Me.OnGetPathCostNeutralityDataOperationCompleted
            End If
            Me.InvokeAsync("GetPathCostNeutralityData", New Object(-1) {}, Me.GetPathCostNeutralityDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Event arguments are built only when GetPathCostNeutralityDataCompleted has at least one
        ''' subscriber.
        ''' </summary>
        Private Sub OnGetPathCostNeutralityDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPathCostNeutralityDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPathCostNeutralityDataCompleted(Me, New GetPathCostNeutralityDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the parameterless lookups, this operation sends one integer; inside the wrapped
        ''' request element it is serialized as a child named pVendorSNAPId.
        ''' </summary>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/DeleteVendorEventSNAP", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteVendorEventSNAP(ByVal pVendorSNAPId As Integer) As String
            ' The Integer is boxed into the argument array; positions in the array must follow the
            ' parameter order of this method, because serialization pairs array items with
            ' parameters by position.
            Dim results() As Object = Me.Invoke("DeleteVendorEventSNAP", New Object() {pVendorSNAPId})
            ' The service answers with a string, which is cast back from element 0; an absent
            ' return element yields Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The operation argument comes first, followed by the callback and state that every Begin
        ''' method takes last.
        ''' </summary>
        Public Function BeginDeleteVendorEventSNAP(ByVal pVendorSNAPId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteVendorEventSNAP", New Object() {pVendorSNAPId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the delete started by BeginDeleteVendorEventSNAP and returns the service's
        ''' string reply, or throws the call's error.
        ''' </summary>
        Public Function EndDeleteVendorEventSNAP(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards to the two-argument overload with Nothing as user state.
        ''' </summary>
        Public Overloads Sub DeleteVendorEventSNAPAsync(ByVal pVendorSNAPId As Integer)
            Me.DeleteVendorEventSNAPAsync(pVendorSNAPId, Nothing)
        End Sub
        
        ''' <summary>
        ''' The id is packed into the same single-element array layout the synchronous call uses,
        ''' keeping all three call styles in agreement.
        ''' </summary>
        Public Overloads Sub DeleteVendorEventSNAPAsync(ByVal pVendorSNAPId As Integer, ByVal userState As Object)
            If (Me.DeleteVendorEventSNAPOperationCompleted Is Nothing) Then
                Me.DeleteVendorEventSNAPOperationCompleted = AddressOf Me.OnDeleteVendorEventSNAPOperationCompleted
            End If
            Me.InvokeAsync("DeleteVendorEventSNAP", New Object() {pVendorSNAPId}, Me.DeleteVendorEventSNAPOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the framework's completion data into the operation-specific event arguments and
        ''' raises the event when anyone listens.
        ''' </summary>
        Private Sub OnDeleteVendorEventSNAPOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteVendorEventSNAPCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteVendorEventSNAPCompleted(Me, New DeleteVendorEventSNAPCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Integer-keyed read of one vendor SNAP event; the reply is a string rather than a
        ''' DataSet, so parsing it is left to the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorEventSNAP", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetVendorEventSNAP(ByVal pVendorSNAPId As Integer) As String
            ' Same single-argument array as the delete call; only the operation name differs, and
            ' it drives both the SOAPAction and the element names.
            Dim results() As Object = Me.Invoke("GetVendorEventSNAP", New Object() {pVendorSNAPId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Returns immediately; the string result is collected with EndGetVendorEventSNAP.
        ''' </summary>
        Public Function BeginGetVendorEventSNAP(ByVal pVendorSNAPId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetVendorEventSNAP", New Object() {pVendorSNAPId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the reply arrives, then casts element 0 to String.
        ''' </summary>
        Public Function EndGetVendorEventSNAP(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetVendorEventSNAPAsync(ByVal pVendorSNAPId As Integer)
            Me.GetVendorEventSNAPAsync(pVendorSNAPId, Nothing)
        End Sub
        
        ''' <summary>
        ''' The callback field is checked and filled before InvokeAsync, so the delegate passed in
        ''' is never Nothing.
        ''' </summary>
        Public Overloads Sub GetVendorEventSNAPAsync(ByVal pVendorSNAPId As Integer, ByVal userState As Object)
            If (Me.GetVendorEventSNAPOperationCompleted Is Nothing) Then
                Me.GetVendorEventSNAPOperationCompleted = AddressOf Me.OnGetVendorEventSNAPOperationCompleted
            End If
            Me.InvokeAsync("GetVendorEventSNAP", New Object() {pVendorSNAPId}, Me.GetVendorEventSNAPOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetVendorEventSNAPCompleted with results, error, cancellation flag and user state
        ''' exactly as the framework reported them.
        ''' </summary>
        Private Sub OnGetVendorEventSNAPOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVendorEventSNAPCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVendorEventSNAPCompleted(Me, New GetVendorEventSNAPCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes two strings and sends them as two children of the wrapped request, in parameter
        ''' order: the event first, then its SNAP details.
        ''' </summary>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveVendorEventSNAP", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveVendorEventSNAP(ByVal xmlVendorEvent As String, ByVal xmlVendorEventSNAP As String) As String
            ' Argument order here must stay xmlVendorEvent then xmlVendorEventSNAP; swapping them
            ' would send each value under the other parameter name. Strings are sent as element
            ' text, so markup inside them is escaped, for example <a/> travels as &lt;a/&gt; and
            ' arrives as <a/> again.
            Dim results() As Object = Me.Invoke("SaveVendorEventSNAP", New Object() {xmlVendorEvent, xmlVendorEventSNAP})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same two arguments in the same order as the synchronous call, then callback and state.
        ''' </summary>
        Public Function BeginSaveVendorEventSNAP(ByVal xmlVendorEvent As String, ByVal xmlVendorEventSNAP As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveVendorEventSNAP", New Object() {xmlVendorEvent, xmlVendorEventSNAP}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the service's string reply to the save, or raises the fault the save produced.
        ''' </summary>
        Public Function EndSaveVendorEventSNAP(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Two-argument convenience overload; the handler will see Nothing as UserState.
        ''' </summary>
        Public Overloads Sub SaveVendorEventSNAPAsync(ByVal xmlVendorEvent As String, ByVal xmlVendorEventSNAP As String)
            Me.SaveVendorEventSNAPAsync(xmlVendorEvent, xmlVendorEventSNAP, Nothing)
        End Sub
        
        ''' <summary>
        ''' Both strings are captured in the argument array at call time, so later changes to the
        ''' caller's variables do not alter what is sent.
        ''' </summary>
        Public Overloads Sub SaveVendorEventSNAPAsync(ByVal xmlVendorEvent As String, ByVal xmlVendorEventSNAP As String, ByVal userState As Object)
            If (Me.SaveVendorEventSNAPOperationCompleted Is Nothing) Then
                Me.SaveVendorEventSNAPOperationCompleted = AddressOf Me.OnSaveVendorEventSNAPOperationCompleted
            End If
            Me.InvokeAsync("SaveVendorEventSNAP", New Object() {xmlVendorEvent, xmlVendorEventSNAP}, Me.SaveVendorEventSNAPOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Event arguments are built only if SaveVendorEventSNAPCompleted has subscribers.
        ''' </summary>
        Private Sub OnSaveVendorEventSNAPOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveVendorEventSNAPCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveVendorEventSNAPCompleted(Me, New SaveVendorEventSNAPCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends one string argument; the reversed attribute order has no effect on the message.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveViolationClassification", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function SaveViolationClassification(ByVal ViolationClassificationXml As String) As String
            ' The single string becomes the ViolationClassificationXml child of the request
            ' element, escaped like any other string parameter.
            Dim results() As Object = Me.Invoke("SaveViolationClassification", New Object() {ViolationClassificationXml})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin half for the save; pair it with EndSaveViolationClassification using the returned
        ''' IAsyncResult.
        ''' </summary>
        Public Function BeginSaveViolationClassification(ByVal ViolationClassificationXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveViolationClassification", New Object() {ViolationClassificationXml}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits for the save to finish, then returns element 0 as the service's string reply.
        ''' </summary>
        Public Function EndSaveViolationClassification(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveViolationClassificationAsync(ByVal ViolationClassificationXml As String)
            Me.SaveViolationClassificationAsync(ViolationClassificationXml, Nothing)
        End Sub
        
        ''' <summary>
        ''' Reuses the cached completion delegate, creating it only when the field is still Nothing.
        ''' </summary>
        Public Overloads Sub SaveViolationClassificationAsync(ByVal ViolationClassificationXml As String, ByVal userState As Object)
            If (Me.SaveViolationClassificationOperationCompleted Is Nothing) Then
                Me.SaveViolationClassificationOperationCompleted = AddressOf Me.OnSaveViolationClassificationOperationCompleted
            End If
            Me.InvokeAsync("SaveViolationClassification", New Object() {ViolationClassificationXml}, Me.SaveViolationClassificationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the completion to SaveViolationClassificationCompleted handlers, if any are
        ''' attached.
        ''' </summary>
        Private Sub OnSaveViolationClassificationOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveViolationClassificationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveViolationClassificationCompleted(Me, New SaveViolationClassificationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The classification id is a String here, unlike the Integer id of the SNAP event calls,
        ''' so callers pass it as text and it is sent as element text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetViolationClassification", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetViolationClassification(ByVal vViolationClassificationId As String) As String
            ' One-element argument array carrying the id; its position must match the single
            ' parameter of this method.
            Dim results() As Object = Me.Invoke("GetViolationClassification", New Object() {vViolationClassificationId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the read without blocking; collect the string with EndGetViolationClassification.
        ''' </summary>
        Public Function BeginGetViolationClassification(ByVal vViolationClassificationId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetViolationClassification", New Object() {vViolationClassificationId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Raises any failure from the call and otherwise casts element 0 to String.
        ''' </summary>
        Public Function EndGetViolationClassification(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetViolationClassificationAsync(ByVal vViolationClassificationId As String)
            Me.GetViolationClassificationAsync(vViolationClassificationId, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is stored with the pending call and returned in the completed event arguments.
        ''' </summary>
        Public Overloads Sub GetViolationClassificationAsync(ByVal vViolationClassificationId As String, ByVal userState As Object)
            If (Me.GetViolationClassificationOperationCompleted Is Nothing) Then
                Me.GetViolationClassificationOperationCompleted = AddressOf Me.OnGetViolationClassificationOperationCompleted
            End If
            Me.InvokeAsync("GetViolationClassification", New Object() {vViolationClassificationId}, Me.GetViolationClassificationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Builds GetViolationClassificationCompletedEventArgs only when the event has at least one
        ''' handler.
        ''' </summary>
        Private Sub OnGetViolationClassificationOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetViolationClassificationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetViolationClassificationCompleted(Me, New GetViolationClassificationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Delete takes the same String id as the read, so an id obtained from one can be passed
        ''' straight to the other.
        ''' </summary>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/DeleteViolationClassification", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteViolationClassification(ByVal vViolationClassificationId As String) As String
            ' Single-argument request; the service's string reply is element 0 of the results.
            Dim results() As Object = Me.Invoke("DeleteViolationClassification", New Object() {vViolationClassificationId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Non-blocking delete; the callback fires when the response or an error arrives.
        ''' </summary>
        Public Function BeginDeleteViolationClassification(ByVal vViolationClassificationId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteViolationClassification", New Object() {vViolationClassificationId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the delete, rethrowing any error, and returns the reply string.
        ''' </summary>
        Public Function EndDeleteViolationClassification(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub DeleteViolationClassificationAsync(ByVal vViolationClassificationId As String)
            Me.DeleteViolationClassificationAsync(vViolationClassificationId, Nothing)
        End Sub
        
        ''' <summary>
        ''' The callback field is shared by all asynchronous deletes on this proxy instance.
        ''' </summary>
        Public Overloads Sub DeleteViolationClassificationAsync(ByVal vViolationClassificationId As String, ByVal userState As Object)
            If (Me.DeleteViolationClassificationOperationCompleted Is Nothing) Then
                Me.DeleteViolationClassificationOperationCompleted = AddressOf Me.OnDeleteViolationClassificationOperationCompleted
            End If
            Me.InvokeAsync("DeleteViolationClassification", New Object() {vViolationClassificationId}, Me.DeleteViolationClassificationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises DeleteViolationClassificationCompleted only when somebody is subscribed.
        ''' </summary>
        Private Sub OnDeleteViolationClassificationOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteViolationClassificationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteViolationClassificationCompleted(Me, New DeleteViolationClassificationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless list call returning a string instead of the DataSet used by the first
        ''' three lookups.
        ''' </summary>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetViolationClassificationItems", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetViolationClassificationItems() As String
            ' The empty argument array (zero elements, as with the other parameterless calls)
            ' means the request element has no children.
            Dim results() As Object = Me.Invoke("GetViolationClassificationItems", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin half; the string result comes from EndGetViolationClassificationItems.
        ''' </summary>
        Public Function BeginGetViolationClassificationItems(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetViolationClassificationItems", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks for the reply, then casts element 0 to String.
        ''' </summary>
        Public Function EndGetViolationClassificationItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetViolationClassificationItemsAsync()
            Me.GetViolationClassificationItemsAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily creates the completion delegate and starts the call, posting completion back to
        ''' the captured context.
        ''' </summary>
        Public Overloads Sub GetViolationClassificationItemsAsync(ByVal userState As Object)
            If (Me.GetViolationClassificationItemsOperationCompleted Is Nothing) Then
                Me.GetViolationClassificationItemsOperationCompleted = AddressOf Me.OnGetViolationClassificationItemsOperationCompleted
            End If
            Me.InvokeAsync("GetViolationClassificationItems", New Object(-1) {}, Me.GetViolationClassificationItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetViolationClassificationItemsCompleted with the framework's results and status
        ''' when a handler is attached.
        ''' </summary>
        Private Sub OnGetViolationClassificationItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetViolationClassificationItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetViolationClassificationItemsCompleted(Me, New GetViolationClassificationItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless read of violation types, returned as a string.
        ''' </summary>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetViolationTypes", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetViolationTypes() As String
            ' No arguments; element 0 of the results holds the string reply.
            Dim results() As Object = Me.Invoke("GetViolationTypes", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the read without blocking; finish it with EndGetViolationTypes and the same
        ''' IAsyncResult.
        ''' </summary>
        Public Function BeginGetViolationTypes(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetViolationTypes", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any failure from the call, otherwise returns the reply string.
        ''' </summary>
        Public Function EndGetViolationTypes(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetViolationTypesAsync()
            Me.GetViolationTypesAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Shares one cached completion delegate across all asynchronous calls to this operation on
        ''' this instance.
        ''' </summary>
        Public Overloads Sub GetViolationTypesAsync(ByVal userState As Object)
            If (Me.GetViolationTypesOperationCompleted Is Nothing) Then
                Me.GetViolationTypesOperationCompleted = AddressOf Me.OnGetViolationTypesOperationCompleted
            End If
            Me.InvokeAsync("GetViolationTypes", New Object(-1) {}, Me.GetViolationTypesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Event arguments are created only when GetViolationTypesCompleted has subscribers.
        ''' </summary>
        Private Sub OnGetViolationTypesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetViolationTypesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetViolationTypesCompleted(Me, New GetViolationTypesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The only operation here that sends a DataSet; the DataSet is serialized into the request
        ''' element with its schema and data.
        ''' </summary>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveViolationTypes", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveViolationTypes(ByVal ds As System.Data.DataSet) As String
            ' The DataSet goes in as the single argument; a Nothing value is still sent as the ds
            ' element, leaving the server to handle the missing data.
            Dim results() As Object = Me.Invoke("SaveViolationTypes", New Object() {ds})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the save without blocking; the DataSet is serialized when the request is written,
        ''' so changing it before then may alter what is sent.
        ''' </summary>
        Public Function BeginSaveViolationTypes(ByVal ds As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveViolationTypes", New Object() {ds}, callback, asyncState)
        End Function
        
    End Class
    
End Namespace
