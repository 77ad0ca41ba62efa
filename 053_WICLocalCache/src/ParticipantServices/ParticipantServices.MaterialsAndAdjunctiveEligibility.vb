' Client-side calls to a SOAP web service for materials, material contacts and adjunctive
' eligibility. Each service operation is offered in three styles that share one wire operation.
' The blocking form passes the operation name and an ordered argument array to the base protocol's
' Invoke and casts element zero of the reply. The Begin/End pair splits that same exchange across
' an IAsyncResult. The Async overloads use the event-based pattern: they cache one completion
' delegate per operation in a field and raise the matching Completed event from it. Every style
' finds its SOAP metadata through the string name of the attributed synchronous method, so that
' string, the argument order and the parameter names must all stay in step with the service
' contract.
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
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetMaterialIDByName", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetMaterialIDByName(ByVal materialname As String, ByVal wicstatus As String) As String
            ' Invoke writes the array, in order, as child elements of the wrapped request, blocks
            ' until the response arrives, and throws a SoapException if the service returns a
            ' fault. With the wrapped parameter style, the element names come from this method's
            ' parameter names, so renaming materialname or wicstatus changes the request the
            ' service receives.
            Dim results() As Object = Me.Invoke("GetMaterialIDByName", New Object() {materialname, wicstatus})
            ' Element zero of the result array holds the operation's return value. A nil or absent
            ' result element leaves it Nothing, and CType passes that through as a Nothing string
            ' rather than an empty one, so callers should test for both.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMaterialIDByName(ByVal materialname As String, ByVal wicstatus As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin method carries no SOAP attribute because the string names the attributed
            ' synchronous method, whose metadata BeginInvoke reuses. The IAsyncResult returned
            ' here is the only handle to the pending call and must later be given to
            ' EndGetMaterialIDByName to collect the value.
            Return Me.BeginInvoke("GetMaterialIDByName", New Object() {materialname, wicstatus}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMaterialIDByName(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke blocks if the exchange has not yet finished and rethrows any transport or
            ' SOAP fault raised while it ran. Errors from a Begin call therefore surface here, not
            ' when BeginGetMaterialIDByName returns.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMaterialIDByNameAsync(ByVal materialname As String, ByVal wicstatus As String)
            ' Forwards with a Nothing user state, so a handler cannot tell apart completions from
            ' overlapping calls started through this overload.
            Me.GetMaterialIDByNameAsync(materialname, wicstatus, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMaterialIDByNameAsync(ByVal materialname As String, ByVal wicstatus As String, ByVal userState As Object)
            ' The completion delegate is created on the first asynchronous call and then reused
            ' from the field by every later call of this operation, rather than a new delegate
            ' being built each time.
            If (Me.GetMaterialIDByNameOperationCompleted Is Nothing) Then
                Me.GetMaterialIDByNameOperationCompleted = AddressOf Me.OnGetMaterialIDByNameOperationCompleted
            End If
            ' InvokeAsync returns at once. When the exchange ends, the base class posts the cached
            ' delegate with an InvokeCompletedEventArgs, normally on the synchronization context
            ' captured here, such as a forms UI thread. A non-Nothing userState must differ from
            ' that of any call still pending, because the base class keys pending calls by it for
            ' CancelAsync.
            Me.InvokeAsync("GetMaterialIDByName", New Object() {materialname, wicstatus}, Me.GetMaterialIDByNameOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the base class's completion arguments into this operation's own event
        ''' arguments, so handlers get the result, error, cancellation flag and user state together.
        ''' </summary>
        Private Sub OnGetMaterialIDByNameOperationCompleted(ByVal arg As Object)
            ' GetMaterialIDByNameCompletedEvent is the backing field that Visual Basic creates
            ' implicitly for the GetMaterialIDByNameCompleted event. When no handler is attached,
            ' the outcome, including any error, is dropped without notice.
            If (Not (Me.GetMaterialIDByNameCompletedEvent) Is Nothing) Then
                ' The narrowing cast relies on the base class passing InvokeCompletedEventArgs to
                ' the delegate registered through InvokeAsync.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' All four values are forwarded unchanged. On failure, Error carries the exception
                ' that the blocking form would have thrown.
                RaiseEvent GetMaterialIDByNameCompleted(Me, New GetMaterialIDByNameCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveMaterial", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveMaterial(ByVal ds As System.Data.DataSet) As System.Data.DataSet
            ' The DataSet is serialized into the request with its schema and its row data, and the
            ' service's reply is deserialized into a new DataSet. Any changes the service makes
            ' show up only in the return value, never in ds.
            Dim results() As Object = Me.Invoke("SaveMaterial", New Object() {ds})
            ' CType throws InvalidCastException if element zero holds anything other than a
            ' DataSet. A nil reply gives Nothing, so check it before reading Tables.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveMaterial(ByVal ds As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin and End must pair one to one: the saved DataSet can only be obtained by
            ' passing this IAsyncResult to EndSaveMaterial.
            Return Me.BeginInvoke("SaveMaterial", New Object() {ds}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveMaterial(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Any failure of the save is raised here, in the caller of End, even though
            ' BeginSaveMaterial itself returned normally.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveMaterialAsync(ByVal ds As System.Data.DataSet)
            ' Same as the two-argument overload with no user state to identify the call in the
            ' completion handler.
            Me.SaveMaterialAsync(ds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveMaterialAsync(ByVal ds As System.Data.DataSet, ByVal userState As Object)
            ' SaveMaterialOperationCompleted is the cache for this operation alone. Each operation
            ' in the class keeps its own field, so one operation's callback is never reused for
            ' another.
            If (Me.SaveMaterialOperationCompleted Is Nothing) Then
                Me.SaveMaterialOperationCompleted = AddressOf Me.OnSaveMaterialOperationCompleted
            End If
            ' The single-element array matches the one ds parameter of the attributed SaveMaterial
            ' method. The call returns before the save completes.
            Me.InvokeAsync("SaveMaterial", New Object() {ds}, Me.SaveMaterialOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when an asynchronous save finishes and hands its DataSet result, or its error, to
        ''' SaveMaterialCompleted handlers.
        ''' </summary>
        Private Sub OnSaveMaterialOperationCompleted(ByVal arg As Object)
            ' If nothing is subscribed to SaveMaterialCompleted, the returned DataSet and any
            ' error are discarded.
            If (Not (Me.SaveMaterialCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results carries the reply array whose first element is the saved DataSet, as in
                ' the blocking form.
                RaiseEvent SaveMaterialCompleted(Me, New SaveMaterialCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetMaterialContact", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetMaterialContact() As String
            ' New Object(-1) {} declares an array with upper bound -1, which means zero elements.
            ' This is how an operation without parameters is invoked, so the wrapped request
            ' contains only an empty operation element.
            Dim results() As Object = Me.Invoke("GetMaterialContact", New Object(-1) {})
            ' The reply string is returned as received. Nothing comes back when the service sends
            ' a nil result.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMaterialContact(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same empty argument array as the blocking form. Only the callback and asyncState
            ' are supplied by the caller.
            Return Me.BeginInvoke("GetMaterialContact", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMaterialContact(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the exchange started by BeginGetMaterialContact and rethrows any fault
            ' raised during it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMaterialContactAsync()
            ' Starts the call with no user state attached.
            Me.GetMaterialContactAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMaterialContactAsync(ByVal userState As Object)
            ' Lazily caches the completion delegate once for all later GetMaterialContact calls.
            If (Me.GetMaterialContactOperationCompleted Is Nothing) Then
                Me.GetMaterialContactOperationCompleted = AddressOf Me.OnGetMaterialContactOperationCompleted
            End If
            ' Returns immediately. The outcome arrives only through the
            ' GetMaterialContactCompleted event.
            Me.InvokeAsync("GetMaterialContact", New Object(-1) {}, Me.GetMaterialContactOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the completion of an asynchronous GetMaterialContact call to subscribers of its
        ''' event.
        ''' </summary>
        Private Sub OnGetMaterialContactOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMaterialContactCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState pass through unchanged into the
                ' operation's event arguments.
                RaiseEvent GetMaterialContactCompleted(Me, New GetMaterialContactCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetMaterialContactByStatewicid", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetMaterialContactByStatewicid(ByVal statewicid As String, ByVal materialdate As String, ByVal materialid As String) As String
            ' The three strings are sent in the order statewicid, materialdate, materialid, which
            ' must match the service's parameter order. materialdate travels as plain text, so its
            ' format is whatever the caller builds; no date parsing or checking happens on this
            ' side.
            Dim results() As Object = Me.Invoke("GetMaterialContactByStatewicid", New Object() {statewicid, materialdate, materialid})
            ' The returned contact text is passed back as is; a nil result becomes Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMaterialContactByStatewicid(ByVal statewicid As String, ByVal materialdate As String, ByVal materialid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument order must match the blocking form exactly, because both resolve to the
            ' same wire operation by name.
            Return Me.BeginInvoke("GetMaterialContactByStatewicid", New Object() {statewicid, materialdate, materialid}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMaterialContactByStatewicid(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any fault from the exchange, so wrap this call, not the Begin call, to
            ' handle service errors.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMaterialContactByStatewicidAsync(ByVal statewicid As String, ByVal materialdate As String, ByVal materialid As String)
            ' Forwards the three keys with no user state.
            Me.GetMaterialContactByStatewicidAsync(statewicid, materialdate, materialid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMaterialContactByStatewicidAsync(ByVal statewicid As String, ByVal materialdate As String, ByVal materialid As String, ByVal userState As Object)
            ' The delegate for this operation is built on first use and kept for later calls.
            If (Me.GetMaterialContactByStatewicidOperationCompleted Is Nothing) Then
                Me.GetMaterialContactByStatewicidOperationCompleted = AddressOf Me.OnGetMaterialContactByStatewicidOperationCompleted
            End If
            ' The three keys are captured in the array now. The request is sent without blocking
            ' the caller.
            Me.InvokeAsync("GetMaterialContactByStatewicid", New Object() {statewicid, materialdate, materialid}, Me.GetMaterialContactByStatewicidOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relays the completion of an asynchronous GetMaterialContactByStatewicid call to event
        ''' subscribers.
        ''' </summary>
        Private Sub OnGetMaterialContactByStatewicidOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMaterialContactByStatewicidCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A fault during the call appears in Error here rather than as a thrown exception.
                RaiseEvent GetMaterialContactByStatewicidCompleted(Me, New GetMaterialContactByStatewicidCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteMaterialContact", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Sub DeleteMaterialContact(ByVal statewicid As String, ByVal materialdate As String, ByVal materialid As String)
            ' The result array of Invoke is ignored because the operation returns nothing. Success
            ' is signalled only by the absence of an exception.
            Me.Invoke("DeleteMaterialContact", New Object() {statewicid, materialdate, materialid})
        End Sub
        
        '''<remarks/>
        Public Function BeginDeleteMaterialContact(ByVal statewicid As String, ByVal materialdate As String, ByVal materialid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same three keys, in the same order, as the blocking delete.
            Return Me.BeginInvoke("DeleteMaterialContact", New Object() {statewicid, materialdate, materialid}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndDeleteMaterialContact(ByVal asyncResult As System.IAsyncResult)
            ' EndInvoke is called only to finish the exchange and surface faults. Its result array
            ' holds nothing to read.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteMaterialContactAsync(ByVal statewicid As String, ByVal materialdate As String, ByVal materialid As String)
            ' Starts the delete without a user state.
            Me.DeleteMaterialContactAsync(statewicid, materialdate, materialid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteMaterialContactAsync(ByVal statewicid As String, ByVal materialdate As String, ByVal materialid As String, ByVal userState As Object)
            ' Caches the completion delegate for every later delete call.
            If (Me.DeleteMaterialContactOperationCompleted Is Nothing) Then
                Me.DeleteMaterialContactOperationCompleted = AddressOf Me.OnDeleteMaterialContactOperationCompleted
            End If
            ' The delete is sent in the background. Its outcome, even on failure, is reported only
            ' through DeleteMaterialContactCompleted.
            Me.InvokeAsync("DeleteMaterialContact", New Object() {statewicid, materialdate, materialid}, Me.DeleteMaterialContactOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Reports the end of an asynchronous delete to DeleteMaterialContactCompleted handlers.
        ''' </summary>
        Private Sub OnDeleteMaterialContactOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteMaterialContactCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Because the operation returns no value, there is no Results array. The general
                ' AsyncCompletedEventArgs is raised carrying only the error, the cancellation flag
                ' and the user state.
                RaiseEvent DeleteMaterialContactCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveMaterialContact", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveMaterialContact(ByVal pXml As String) As String
            ' pXml is sent as a string value, so the serializer escapes any markup in it as text
            ' rather than embedding it as XML elements. The service must parse the text itself.
            Dim results() As Object = Me.Invoke("SaveMaterialContact", New Object() {pXml})
            ' Returns the service's reply string, or Nothing for a nil result.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveMaterialContact(ByVal pXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The XML text is placed in the array as one string argument, exactly as in the
            ' blocking form.
            Return Me.BeginInvoke("SaveMaterialContact", New Object() {pXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveMaterialContact(ByVal asyncResult As System.IAsyncResult) As String
            ' Collects the reply string and rethrows any fault raised during the save.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveMaterialContactAsync(ByVal pXml As String)
            ' Forwards pXml with no user state.
            Me.SaveMaterialContactAsync(pXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveMaterialContactAsync(ByVal pXml As String, ByVal userState As Object)
            ' Creates the completion delegate once per instance for this operation.
            If (Me.SaveMaterialContactOperationCompleted Is Nothing) Then
                Me.SaveMaterialContactOperationCompleted = AddressOf Me.OnSaveMaterialContactOperationCompleted
            End If
            ' Returns at once; the reply string arrives later through
            ' SaveMaterialContactCompleted.
            Me.InvokeAsync("SaveMaterialContact", New Object() {pXml}, Me.SaveMaterialContactOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Passes the finished SaveMaterialContact call on to its event handlers.
        ''' </summary>
        Private Sub OnSaveMaterialContactOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveMaterialContactCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results holds the reply array whose first element is the service's string.
                RaiseEvent SaveMaterialContactCompleted(Me, New SaveMaterialContactCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetAdjunctiveEligibility", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetAdjunctiveEligibility() As String
            ' Another parameterless operation: the zero-length array yields an empty wrapped
            ' request.
            Dim results() As Object = Me.Invoke("GetAdjunctiveEligibility", New Object(-1) {})
            ' The reply is a single string. Any structure it has is left for the caller to
            ' interpret.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAdjunctiveEligibility(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Passes the empty argument array along with the caller's callback and state.
            Return Me.BeginInvoke("GetAdjunctiveEligibility", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAdjunctiveEligibility(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the reply is available and rethrows any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAdjunctiveEligibilityAsync()
            ' Starts the call with no user state.
            Me.GetAdjunctiveEligibilityAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAdjunctiveEligibilityAsync(ByVal userState As Object)
            ' Caches the completion delegate on the first asynchronous call.
            If (Me.GetAdjunctiveEligibilityOperationCompleted Is Nothing) Then
                Me.GetAdjunctiveEligibilityOperationCompleted = AddressOf Me.OnGetAdjunctiveEligibilityOperationCompleted
            End If
            ' The reply is delivered later through GetAdjunctiveEligibilityCompleted.
            Me.InvokeAsync("GetAdjunctiveEligibility", New Object(-1) {}, Me.GetAdjunctiveEligibilityOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relays the completion of GetAdjunctiveEligibility to subscribers.
        ''' </summary>
        Private Sub OnGetAdjunctiveEligibilityOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAdjunctiveEligibilityCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' All completion details are forwarded unchanged.
                RaiseEvent GetAdjunctiveEligibilityCompleted(Me, New GetAdjunctiveEligibilityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveAdjunctiveEligibility", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveAdjunctiveEligibility(ByVal ds As System.Data.DataSet) As System.Data.DataSet
            ' As with SaveMaterial, ds travels with its schema and row data. The service's result
            ' is a separate DataSet instance.
            Dim results() As Object = Me.Invoke("SaveAdjunctiveEligibility", New Object() {ds})
            ' Throws InvalidCastException if the reply element is not a DataSet. A nil reply
            ' returns Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveAdjunctiveEligibility(ByVal ds As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The IAsyncResult must be handed to EndSaveAdjunctiveEligibility to obtain the saved
            ' DataSet.
            Return Me.BeginInvoke("SaveAdjunctiveEligibility", New Object() {ds}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveAdjunctiveEligibility(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Failures of the asynchronous save surface here as exceptions.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveAdjunctiveEligibilityAsync(ByVal ds As System.Data.DataSet)
            ' Forwards ds with no user state.
            Me.SaveAdjunctiveEligibilityAsync(ds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveAdjunctiveEligibilityAsync(ByVal ds As System.Data.DataSet, ByVal userState As Object)
            ' Caches this operation's completion delegate on first use.
            If (Me.SaveAdjunctiveEligibilityOperationCompleted Is Nothing) Then
                Me.SaveAdjunctiveEligibilityOperationCompleted = AddressOf Me.OnSaveAdjunctiveEligibilityOperationCompleted
            End If
            ' The save runs in the background; its DataSet result arrives through
            ' SaveAdjunctiveEligibilityCompleted.
            Me.InvokeAsync("SaveAdjunctiveEligibility", New Object() {ds}, Me.SaveAdjunctiveEligibilityOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Hands the finished save to SaveAdjunctiveEligibilityCompleted handlers.
        ''' </summary>
        Private Sub OnSaveAdjunctiveEligibilityOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveAdjunctiveEligibilityCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results carries the returned DataSet as its first element.
                RaiseEvent SaveAdjunctiveEligibilityCompleted(Me, New SaveAdjunctiveEligibilityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetAdjunctiveEligibilityContact", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetAdjunctiveEligibilityContact() As String
            ' A parameterless call whose single string reply is returned directly.
            Dim results() As Object = Me.Invoke("GetAdjunctiveEligibilityContact", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAdjunctiveEligibilityContact(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The empty argument array matches the parameterless synchronous method.
            Return Me.BeginInvoke("GetAdjunctiveEligibilityContact", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAdjunctiveEligibilityContact(ByVal asyncResult As System.IAsyncResult) As String
            ' Finishes the exchange and rethrows any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAdjunctiveEligibilityContactAsync()
            ' Starts the call with no user state.
            Me.GetAdjunctiveEligibilityContactAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAdjunctiveEligibilityContactAsync(ByVal userState As Object)
            ' Creates the completion delegate once and reuses it afterwards.
            If (Me.GetAdjunctiveEligibilityContactOperationCompleted Is Nothing) Then
                Me.GetAdjunctiveEligibilityContactOperationCompleted = AddressOf Me.OnGetAdjunctiveEligibilityContactOperationCompleted
            End If
            ' Returns immediately; the outcome arrives through
            ' GetAdjunctiveEligibilityContactCompleted.
            Me.InvokeAsync("GetAdjunctiveEligibilityContact", New Object(-1) {}, Me.GetAdjunctiveEligibilityContactOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relays the completion to the operation's event.
        ''' </summary>
        Private Sub OnGetAdjunctiveEligibilityContactOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAdjunctiveEligibilityContactCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' On failure, Error is set in place of a thrown exception.
                RaiseEvent GetAdjunctiveEligibilityContactCompleted(Me, New GetAdjunctiveEligibilityContactCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetAdjEligContactByStateWicID", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetAdjEligContactByStateWicID(ByVal StateWicID As String) As String
            ' The request element is named StateWicID, unlike the lowercase statewicid used by the
            ' material contact calls. XML element names are case-sensitive, so this casing must
            ' match what the service expects.
            Dim results() As Object = Me.Invoke("GetAdjEligContactByStateWicID", New Object() {StateWicID})
            ' Returns the reply string, or Nothing for a nil result.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAdjEligContactByStateWicID(ByVal StateWicID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same single identifier as the blocking form.
            Return Me.BeginInvoke("GetAdjEligContactByStateWicID", New Object() {StateWicID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAdjEligContactByStateWicID(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the call and rethrows any fault raised during it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAdjEligContactByStateWicIDAsync(ByVal StateWicID As String)
            ' Forwards the identifier with no user state.
            Me.GetAdjEligContactByStateWicIDAsync(StateWicID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAdjEligContactByStateWicIDAsync(ByVal StateWicID As String, ByVal userState As Object)
            ' Caches the completion delegate for this operation.
            If (Me.GetAdjEligContactByStateWicIDOperationCompleted Is Nothing) Then
                Me.GetAdjEligContactByStateWicIDOperationCompleted = AddressOf Me.OnGetAdjEligContactByStateWicIDOperationCompleted
            End If
            ' Returns at once; the reply arrives through GetAdjEligContactByStateWicIDCompleted.
            Me.InvokeAsync("GetAdjEligContactByStateWicID", New Object() {StateWicID}, Me.GetAdjEligContactByStateWicIDOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Passes the finished call on to its event subscribers.
        ''' </summary>
        Private Sub OnGetAdjEligContactByStateWicIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAdjEligContactByStateWicIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the completion details unchanged.
                RaiseEvent GetAdjEligContactByStateWicIDCompleted(Me, New GetAdjEligContactByStateWicIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetAdjEligContactByHouseholdId", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetAdjEligContactByHouseholdId(ByVal householdId As String, ByVal screenDate As Date) As String
            ' screenDate is a Date value boxed into the array and written as xs:dateTime, and its
            ' Kind decides the zone suffix. For example, a Local 9:00 in a UTC-5 zone goes out
            ' ending T09:00:00-05:00, while a Utc value ends in Z. Passing Nothing gives the
            ' default Date, midnight of 1 January year 1, not an absent element.
            Dim results() As Object = Me.Invoke("GetAdjEligContactByHouseholdId", New Object() {householdId, screenDate})
            ' Returns the reply string, or Nothing for a nil result.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAdjEligContactByHouseholdId(ByVal householdId As String, ByVal screenDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' householdId and screenDate must keep this order, matching the blocking form.
            Return Me.BeginInvoke("GetAdjEligContactByHouseholdId", New Object() {householdId, screenDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAdjEligContactByHouseholdId(ByVal asyncResult As System.IAsyncResult) As String
            ' Collects the reply and rethrows any fault raised during the call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAdjEligContactByHouseholdIdAsync(ByVal householdId As String, ByVal screenDate As Date)
            ' Forwards both arguments with no user state.
            Me.GetAdjEligContactByHouseholdIdAsync(householdId, screenDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAdjEligContactByHouseholdIdAsync(ByVal householdId As String, ByVal screenDate As Date, ByVal userState As Object)
            ' The completion delegate is cached on the first asynchronous call.
            If (Me.GetAdjEligContactByHouseholdIdOperationCompleted Is Nothing) Then
                Me.GetAdjEligContactByHouseholdIdOperationCompleted = AddressOf Me.OnGetAdjEligContactByHouseholdIdOperationCompleted
            End If
            ' The Date is boxed into the array now; the reply arrives later through
            ' GetAdjEligContactByHouseholdIdCompleted.
            Me.InvokeAsync("GetAdjEligContactByHouseholdId", New Object() {householdId, screenDate}, Me.GetAdjEligContactByHouseholdIdOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relays the completion of the household lookup to event subscribers.
        ''' </summary>
        Private Sub OnGetAdjEligContactByHouseholdIdOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAdjEligContactByHouseholdIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through unchanged.
                RaiseEvent GetAdjEligContactByHouseholdIdCompleted(Me, New GetAdjEligContactByHouseholdIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
