' Client-side calls to the VendorServices SOAP web methods for vendor images, EBT MAR variables
' and calculation, saving new MARs, MAR approvals, MAR overrides, EBT notifications and
' compliance-buy participants. Operations come in up to three forms: a blocking call built on
' Invoke, a Begin/End pair built on BeginInvoke and EndInvoke, and an event-based Async method
' built on InvokeAsync that raises a Completed event. Every form passes the web method's name as a
' string and its arguments as an Object array in parameter order, and reads the String result from
' element zero of the returned array. The Async forms store a completion delegate per operation,
' created on first use, and route completion through a private handler that turns the framework's
' InvokeCompletedEventArgs into an operation-specific args object.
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
        Public Overloads Function BeginGetVendorImages(ByVal pVendorIds As String, ByVal pEventTypeIds As String, ByVal pOccurenceIds As String, ByVal pAddedDate As Object, ByVal pStartDate As Object, ByVal pEndDate As Object, ByVal pLoadImageData As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The name string selects the web method, so it must match the client method that
            ' declares that method's SOAP binding exactly. The array order must match the
            ' service's parameter order. The three date arguments and the load-image flag are
            ' typed As Object, so the serializer writes each one according to the runtime type the
            ' caller passes. asyncState comes back as the AsyncState of the returned IAsyncResult.
            Return Me.BeginInvoke("GetVendorImages", New Object() {pVendorIds, pEventTypeIds, pOccurenceIds, pAddedDate, pStartDate, pEndDate, pLoadImageData}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVendorImages(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke blocks until the request finishes, and it rethrows any transport or SOAP
            ' fault, so errors from an asynchronous GetVendorImages call surface here rather than
            ' in BeginGetVendorImages. It must receive the IAsyncResult returned by the matching
            ' Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The service's single return value is element zero of the results array. If the
            ' response carries no value, the cast yields Nothing rather than an empty string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVendorImagesAsync(ByVal pVendorIds As String, ByVal pEventTypeIds As String, ByVal pOccurenceIds As String, ByVal pAddedDate As Object, ByVal pStartDate As Object, ByVal pEndDate As Object, ByVal pLoadImageData As Object)
            ' Passing Nothing as userState means the Completed event's UserState is Nothing, so
            ' concurrent calls made through this overload cannot be told apart in the handler or
            ' cancelled one at a time with CancelAsync.
            Me.GetVendorImagesAsync(pVendorIds, pEventTypeIds, pOccurenceIds, pAddedDate, pStartDate, pEndDate, pLoadImageData, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVendorImagesAsync(ByVal pVendorIds As String, ByVal pEventTypeIds As String, ByVal pOccurenceIds As String, ByVal pAddedDate As Object, ByVal pStartDate As Object, ByVal pEndDate As Object, ByVal pLoadImageData As Object, ByVal userState As Object)
            ' The completion delegate is created on the first asynchronous call only and kept in
            ' the field, so later calls reuse the same SendOrPostCallback instead of allocating a
            ' new one.
            If (Me.GetVendorImagesOperationCompleted Is Nothing) Then
                Me.GetVendorImagesOperationCompleted = AddressOf Me.OnGetVendorImagesOperationCompleted
            End If
            ' InvokeAsync returns at once. A failure does not throw here; it arrives later in the
            ' Error property of the completed event arguments, and userState is the key
            ' CancelAsync uses for this call.
            Me.InvokeAsync("GetVendorImages", New Object() {pVendorIds, pEventTypeIds, pOccurenceIds, pAddedDate, pStartDate, pEndDate, pLoadImageData}, Me.GetVendorImagesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when InvokeAsync finishes and adapts the framework's generic completion data into
        ''' the typed GetVendorImagesCompletedEventArgs for subscribers of GetVendorImagesCompleted.
        ''' </summary>
        Private Sub OnGetVendorImagesOperationCompleted(ByVal arg As Object)
            ' GetVendorImagesCompletedEvent is the event's hidden backing delegate, so a Nothing
            ' value means no handler is attached. In that case the args object is never built and
            ' the result is dropped.
            If (Not (Me.GetVendorImagesCompletedEvent) Is Nothing) Then
                ' InvokeAsync always hands this callback an InvokeCompletedEventArgs, so the cast
                ' recovers the results array, error, cancel flag and user state from the untyped
                ' argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' All four completion values are passed through unchanged, so handlers must check
                ' Error and Cancelled before reading any result from the args.
                RaiseEvent GetVendorImagesCompleted(Me, New GetVendorImagesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetEBTMARVariables", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetEBTMARVariables() As String
            ' New Object(-1) {} declares an array with upper bound -1, which has zero elements, so
            ' GetEBTMARVariables is sent with no parameters. Invoke blocks the calling thread
            ' until the response arrives and throws on a SOAP fault.
            Dim results() As Object = Me.Invoke("GetEBTMARVariables", New Object(-1) {})
            ' The returned string is whatever the service produced. A missing return value comes
            ' back as Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetEBTMARVariables(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The request uses the same zero-length argument array as the blocking call. Control
            ' returns to the caller immediately, and the callback, if one is given, runs when the
            ' response is ready.
            Return Me.BeginInvoke("GetEBTMARVariables", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetEBTMARVariables(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks if the call has not yet completed. Any exception raised during the
            ' asynchronous request is thrown from this line instead of reaching the callback.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetEBTMARVariablesAsync()
            ' Forwards to the userState overload with Nothing, so the Completed event reports a
            ' Nothing UserState.
            Me.GetEBTMARVariablesAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetEBTMARVariablesAsync(ByVal userState As Object)
            ' Lazily binds the completion handler once per client instance, so repeated
            ' GetEBTMARVariablesAsync calls share the delegate.
            If (Me.GetEBTMARVariablesOperationCompleted Is Nothing) Then
                Me.GetEBTMARVariablesOperationCompleted = AddressOf Me.OnGetEBTMARVariablesOperationCompleted
            End If
            ' The userState is carried through to GetEBTMARVariablesCompletedEventArgs.UserState,
            ' which lets one handler tell overlapping requests apart.
            Me.InvokeAsync("GetEBTMARVariables", New Object(-1) {}, Me.GetEBTMARVariablesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for GetEBTMARVariablesAsync; it runs through the asynchronous
        ''' operation InvokeAsync created, so where a synchronization context was captured, such as
        ''' a UI thread, subscribers run on it.
        ''' </summary>
        Private Sub OnGetEBTMARVariablesOperationCompleted(ByVal arg As Object)
            ' Skips building event arguments when nothing has subscribed to
            ' GetEBTMARVariablesCompleted.
            If (Not (Me.GetEBTMARVariablesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the raw results array together with the error, cancellation and state
                ' values in the typed args and raises the event with this client as sender.
                RaiseEvent GetEBTMARVariablesCompleted(Me, New GetEBTMARVariablesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveEBTMARVariables", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveEBTMARVariables(ByVal dsXML As String) As String
            ' dsXML travels as a single string parameter, so the serializer escapes any markup it
            ' contains rather than embedding it as XML elements. The string returned by the
            ' service is passed back unchanged.
            Dim results() As Object = Me.Invoke("SaveEBTMARVariables", New Object() {dsXML})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveEBTMARVariables(ByVal dsXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument array holds the one dsXML element in the same position the blocking
            ' call uses, so both paths send an identical request body.
            Return Me.BeginInvoke("SaveEBTMARVariables", New Object() {dsXML}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveEBTMARVariables(ByVal asyncResult As System.IAsyncResult) As String
            ' Must be given the IAsyncResult from BeginSaveEBTMARVariables; a save fault is
            ' rethrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveEBTMARVariablesAsync(ByVal dsXML As String)
            ' Convenience overload that supplies a Nothing userState.
            Me.SaveEBTMARVariablesAsync(dsXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveEBTMARVariablesAsync(ByVal dsXML As String, ByVal userState As Object)
            ' The delegate field stays Nothing until the first asynchronous save, then holds the
            ' bound handler for all later saves.
            If (Me.SaveEBTMARVariablesOperationCompleted Is Nothing) Then
                Me.SaveEBTMARVariablesOperationCompleted = AddressOf Me.OnSaveEBTMARVariablesOperationCompleted
            End If
            ' Errors from the save are reported through SaveEBTMARVariablesCompleted rather than
            ' thrown from this call.
            Me.InvokeAsync("SaveEBTMARVariables", New Object() {dsXML}, Me.SaveEBTMARVariablesOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveEBTMARVariablesOperationCompleted(ByVal arg As Object)
            ' With no subscriber attached, the completed save is silently ignored.
            If (Not (Me.SaveEBTMARVariablesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises SaveEBTMARVariablesCompleted with the full results array, whose first
                ' element holds the service's string reply when the call succeeded.
                RaiseEvent SaveEBTMARVariablesCompleted(Me, New SaveEBTMARVariablesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/CalculateEBTMAR", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function CalculateEBTMAR(ByVal overrideInterval As Boolean) As String
            ' The Boolean is boxed into the Object array and sent as the overrideInterval
            ' parameter. The service's string reply is element zero of the results.
            Dim results() As Object = Me.Invoke("CalculateEBTMAR", New Object() {overrideInterval})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginCalculateEBTMAR(ByVal overrideInterval As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The asynchronous request carries the same single Boolean argument as the blocking
            ' call.
            Return Me.BeginInvoke("CalculateEBTMAR", New Object() {overrideInterval}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCalculateEBTMAR(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns Nothing when the response carries no value, rather than an empty string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CalculateEBTMARAsync(ByVal overrideInterval As Boolean)
            ' Supplies Nothing as userState, so calculations started through this overload cannot
            ' be cancelled individually.
            Me.CalculateEBTMARAsync(overrideInterval, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CalculateEBTMARAsync(ByVal overrideInterval As Boolean, ByVal userState As Object)
            ' Creates the completion delegate on the first asynchronous calculation only.
            If (Me.CalculateEBTMAROperationCompleted Is Nothing) Then
                Me.CalculateEBTMAROperationCompleted = AddressOf Me.OnCalculateEBTMAROperationCompleted
            End If
            ' Returns before the calculation finishes; the outcome, including any error, arrives
            ' in CalculateEBTMARCompleted.
            Me.InvokeAsync("CalculateEBTMAR", New Object() {overrideInterval}, Me.CalculateEBTMAROperationCompleted, userState)
        End Sub
        
        Private Sub OnCalculateEBTMAROperationCompleted(ByVal arg As Object)
            ' The event's backing field is Nothing when no handler is attached, in which case
            ' nothing is raised.
            If (Not (Me.CalculateEBTMARCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the cancellation flag through, so a call stopped with CancelAsync reaches
                ' handlers with Cancelled set.
                RaiseEvent CalculateEBTMARCompleted(Me, New CalculateEBTMARCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveNewMARs", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveNewMARs(ByVal dsXML As String, ByVal returnCurrentMars As Boolean) As String
            ' Both values are sent in declaration order: the dsXML string first, then the
            ' returnCurrentMars Boolean. Swapping them would bind the values to the wrong service
            ' parameters.
            Dim results() As Object = Me.Invoke("SaveNewMARs", New Object() {dsXML, returnCurrentMars})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveNewMARs(ByVal dsXML As String, ByVal returnCurrentMars As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same two-element argument order as the blocking SaveNewMARs.
            Return Me.BeginInvoke("SaveNewMARs", New Object() {dsXML, returnCurrentMars}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveNewMARs(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any fault from the asynchronous save, so callers should wrap this call
            ' rather than the Begin call when handling errors.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveNewMARsAsync(ByVal dsXML As String, ByVal returnCurrentMars As Boolean)
            ' Forwards with a Nothing userState.
            Me.SaveNewMARsAsync(dsXML, returnCurrentMars, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveNewMARsAsync(ByVal dsXML As String, ByVal returnCurrentMars As Boolean, ByVal userState As Object)
            ' Binds the completion handler once and keeps it for later SaveNewMARsAsync calls.
            If (Me.SaveNewMARsOperationCompleted Is Nothing) Then
                Me.SaveNewMARsOperationCompleted = AddressOf Me.OnSaveNewMARsOperationCompleted
            End If
            ' Both parameters and the caller's userState go to InvokeAsync; the userState returns
            ' on the completed args.
            Me.InvokeAsync("SaveNewMARs", New Object() {dsXML, returnCurrentMars}, Me.SaveNewMARsOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveNewMARsOperationCompleted(ByVal arg As Object)
            ' Builds no event arguments when nothing listens to SaveNewMARsCompleted.
            If (Not (Me.SaveNewMARsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the results array through, so handlers read the service's reply from the
                ' typed args only when Error is Nothing.
                RaiseEvent SaveNewMARsCompleted(Me, New SaveNewMARsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetMARApprovals", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetMARApprovals() As String
            ' The zero-length argument array sends GetMARApprovals with no parameters; the call
            ' blocks until the string reply arrives.
            Dim results() As Object = Me.Invoke("GetMARApprovals", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMARApprovals(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same parameterless request without blocking; the callback receives the
            ' IAsyncResult to pass to EndGetMARApprovals.
            Return Me.BeginInvoke("GetMARApprovals", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMARApprovals(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until GetMARApprovals completes, then unpacks element zero of the results.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMARApprovalsAsync()
            ' Uses a Nothing userState, so the Completed event cannot identify which of several
            ' pending requests finished.
            Me.GetMARApprovalsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMARApprovalsAsync(ByVal userState As Object)
            ' The handler delegate is created on the first asynchronous request and reused
            ' afterwards.
            If (Me.GetMARApprovalsOperationCompleted Is Nothing) Then
                Me.GetMARApprovalsOperationCompleted = AddressOf Me.OnGetMARApprovalsOperationCompleted
            End If
            ' Failures appear in GetMARApprovalsCompletedEventArgs.Error rather than as exceptions
            ' here.
            Me.InvokeAsync("GetMARApprovals", New Object(-1) {}, Me.GetMARApprovalsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMARApprovalsOperationCompleted(ByVal arg As Object)
            ' No subscriber means the finished request is dropped without building args.
            If (Not (Me.GetMARApprovalsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GetMARApprovalsCompleted with the error, cancellation flag and caller
                ' state unchanged.
                RaiseEvent GetMARApprovalsCompleted(Me, New GetMARApprovalsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveMARApprovals", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveMARApprovals(ByVal dsXML As String) As String
            ' Sends the approvals payload as one string parameter and returns the service's string
            ' reply.
            Dim results() As Object = Me.Invoke("SaveMARApprovals", New Object() {dsXML})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveMARApprovals(ByVal dsXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same one-element argument array as the blocking SaveMARApprovals.
            Return Me.BeginInvoke("SaveMARApprovals", New Object() {dsXML}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveMARApprovals(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any fault raised while saving approvals asynchronously.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveMARApprovalsAsync(ByVal dsXML As String)
            Me.SaveMARApprovalsAsync(dsXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveMARApprovalsAsync(ByVal dsXML As String, ByVal userState As Object)
            ' Creates the completion delegate only when the field is still Nothing.
            If (Me.SaveMARApprovalsOperationCompleted Is Nothing) Then
                Me.SaveMARApprovalsOperationCompleted = AddressOf Me.OnSaveMARApprovalsOperationCompleted
            End If
            ' The caller's userState identifies this save in SaveMARApprovalsCompleted and in
            ' CancelAsync.
            Me.InvokeAsync("SaveMARApprovals", New Object() {dsXML}, Me.SaveMARApprovalsOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveMARApprovalsOperationCompleted(ByVal arg As Object)
            ' Skips raising when no handler is attached.
            If (Not (Me.SaveMARApprovalsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the framework's completion values in SaveMARApprovalsCompletedEventArgs.
                RaiseEvent SaveMARApprovalsCompleted(Me, New SaveMARApprovalsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/LoadMAROverride", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function LoadMAROverride(ByVal peerGroup As String, ByVal bOnlyZeroValues As Boolean) As String
            ' peerGroup is sent first and the bOnlyZeroValues flag second, matching the service's
            ' parameter order.
            Dim results() As Object = Me.Invoke("LoadMAROverride", New Object() {peerGroup, bOnlyZeroValues})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginLoadMAROverride(ByVal peerGroup As String, ByVal bOnlyZeroValues As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts LoadMAROverride without blocking, using the same two-argument order.
            Return Me.BeginInvoke("LoadMAROverride", New Object() {peerGroup, bOnlyZeroValues}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndLoadMAROverride(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the override data string, or rethrows any fault raised during the call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub LoadMAROverrideAsync(ByVal peerGroup As String, ByVal bOnlyZeroValues As Boolean)
            ' Forwards with Nothing as userState.
            Me.LoadMAROverrideAsync(peerGroup, bOnlyZeroValues, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LoadMAROverrideAsync(ByVal peerGroup As String, ByVal bOnlyZeroValues As Boolean, ByVal userState As Object)
            ' Binds the completion handler on the first asynchronous load only.
            If (Me.LoadMAROverrideOperationCompleted Is Nothing) Then
                Me.LoadMAROverrideOperationCompleted = AddressOf Me.OnLoadMAROverrideOperationCompleted
            End If
            ' Both arguments and the caller's state are handed to InvokeAsync, which returns
            ' immediately.
            Me.InvokeAsync("LoadMAROverride", New Object() {peerGroup, bOnlyZeroValues}, Me.LoadMAROverrideOperationCompleted, userState)
        End Sub
        
        Private Sub OnLoadMAROverrideOperationCompleted(ByVal arg As Object)
            ' Nothing is raised when LoadMAROverrideCompleted has no subscribers.
            If (Not (Me.LoadMAROverrideCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises LoadMAROverrideCompleted with the results array, error, cancel flag and
                ' user state.
                RaiseEvent LoadMAROverrideCompleted(Me, New LoadMAROverrideCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetEBTNotification", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetEBTNotification() As String
            ' Parameterless request; the empty array still has to be supplied because Invoke
            ' expects an argument array.
            Dim results() As Object = Me.Invoke("GetEBTNotification", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetEBTNotification(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins GetEBTNotification with no parameters and returns at once.
            Return Me.BeginInvoke("GetEBTNotification", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetEBTNotification(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the notification request ends and returns element zero of its results.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetEBTNotificationAsync()
            ' Forwards with a Nothing userState.
            Me.GetEBTNotificationAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetEBTNotificationAsync(ByVal userState As Object)
            ' Creates the completion delegate once and caches it in its field.
            If (Me.GetEBTNotificationOperationCompleted Is Nothing) Then
                Me.GetEBTNotificationOperationCompleted = AddressOf Me.OnGetEBTNotificationOperationCompleted
            End If
            ' Errors arrive through GetEBTNotificationCompleted rather than as exceptions from
            ' this call.
            Me.InvokeAsync("GetEBTNotification", New Object(-1) {}, Me.GetEBTNotificationOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetEBTNotificationOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the completion is ignored.
            If (Not (Me.GetEBTNotificationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the typed event, passing the completion values through unchanged.
                RaiseEvent GetEBTNotificationCompleted(Me, New GetEBTNotificationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveEBTNotification", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveEBTNotification(ByVal dsXML As Object) As String
            ' dsXML is typed As Object here, so the serializer writes it according to the runtime
            ' type the caller passes, not necessarily as a plain string.
            Dim results() As Object = Me.Invoke("SaveEBTNotification", New Object() {dsXML})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveEBTNotification(ByVal dsXML As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same As Object argument asynchronously; its runtime type decides how it is
            ' serialized.
            Return Me.BeginInvoke("SaveEBTNotification", New Object() {dsXML}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveEBTNotification(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any fault from the asynchronous notification save.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveEBTNotificationAsync(ByVal dsXML As Object)
            Me.SaveEBTNotificationAsync(dsXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveEBTNotificationAsync(ByVal dsXML As Object, ByVal userState As Object)
            ' The delegate field is filled on first use and reused afterwards.
            If (Me.SaveEBTNotificationOperationCompleted Is Nothing) Then
                Me.SaveEBTNotificationOperationCompleted = AddressOf Me.OnSaveEBTNotificationOperationCompleted
            End If
            ' The caller's userState comes back on
            ' SaveEBTNotificationCompletedEventArgs.UserState.
            Me.InvokeAsync("SaveEBTNotification", New Object() {dsXML}, Me.SaveEBTNotificationOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveEBTNotificationOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when no handler is attached.
            If (Not (Me.SaveEBTNotificationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the completion values in the typed args and raises
                ' SaveEBTNotificationCompleted.
                RaiseEvent SaveEBTNotificationCompleted(Me, New SaveEBTNotificationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetComplianceBuyParticipant", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetComplianceBuyParticipant(ByVal ComplianceBuyID As Integer) As String
            ' The Integer ComplianceBuyID is boxed into the argument array as the only parameter,
            ' and the participant data comes back as a string.
            Dim results() As Object = Me.Invoke("GetComplianceBuyParticipant", New Object() {ComplianceBuyID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetComplianceBuyParticipant(ByVal ComplianceBuyID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same single-integer request without blocking.
            Return Me.BeginInvoke("GetComplianceBuyParticipant", New Object() {ComplianceBuyID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetComplianceBuyParticipant(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the request completes and returns element zero, rethrowing any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetComplianceBuyParticipantAsync(ByVal ComplianceBuyID As Integer)
            ' Forwards with a Nothing userState, so calls made this way cannot be cancelled one at
            ' a time.
            Me.GetComplianceBuyParticipantAsync(ComplianceBuyID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetComplianceBuyParticipantAsync(ByVal ComplianceBuyID As Integer, ByVal userState As Object)
            ' Binds the completion handler on the first asynchronous lookup only.
            If (Me.GetComplianceBuyParticipantOperationCompleted Is Nothing) Then
                Me.GetComplianceBuyParticipantOperationCompleted = AddressOf Me.OnGetComplianceBuyParticipantOperationCompleted
            End If
            ' Returns immediately; the participant data or the error arrives through
            ' GetComplianceBuyParticipantCompleted.
            Me.InvokeAsync("GetComplianceBuyParticipant", New Object() {ComplianceBuyID}, Me.GetComplianceBuyParticipantOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetComplianceBuyParticipantOperationCompleted(ByVal arg As Object)
            ' Nothing is raised when no handler has subscribed.
            If (Not (Me.GetComplianceBuyParticipantCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the typed event with the full results array, the error, the cancellation
                ' flag and the caller's state.
                RaiseEvent GetComplianceBuyParticipantCompleted(Me, New GetComplianceBuyParticipantCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
