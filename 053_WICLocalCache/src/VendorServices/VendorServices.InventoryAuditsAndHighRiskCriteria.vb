' Gives callers of the vendor SOAP service remote operations that read and save inventory audit
' data, event relationships and high-risk criteria, passing only integers and strings. Each
' synchronous method hands its arguments to the inherited Invoke. Invoke builds a wrapped
' document-literal request from that method's attributes, posts it to the inherited Url and
' returns an object array whose first element is the string reply. Begin and End methods split the
' same round trip into the IAsyncResult pattern. The Async overloads go through InvokeAsync, which
' later calls a private handler created on first use, and that handler raises the matching
' Completed event. The only state involved is one completion delegate field and one event per
' operation, and any structure inside the strings is left to the service.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VendorServices
    
    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The action string is sent as the SOAPAction header. With Literal use and the Wrapped
        ''' style, the two integers become child elements of a request element named after the
        ''' method in the request namespace, and the reply is read from a response element in the
        ''' response namespace. CompressionSoapExtensionAttribute sits beside this binding here and
        ''' on the other web methods.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetInventoryAuditFIs", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInventoryAuditFIs(ByVal invAuditId As Integer, ByVal recType As Integer) As String
            ' Invoke finds this method by the name it is given, so the string must match the
            ' declaration exactly; if the method is renamed without the string, or the reverse,
            ' the call fails at run time, not at compile time. The array must also follow
            ' parameter order, invAuditId then recType, because values are matched to element
            ' names by position.
            Dim results() As Object = Me.Invoke("GetInventoryAuditFIs", New Object() {invAuditId, recType})
            ' Element 0 of the results holds the return value. CType leaves a Nothing reply as
            ' Nothing rather than turning it into an empty string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking and returns at once. The callback runs when the
        ''' reply arrives, and asyncState comes back through the IAsyncResult's AsyncState so the
        ''' caller can match replies to requests.
        ''' </summary>
        Public Function BeginGetInventoryAuditFIs(ByVal invAuditId As Integer, ByVal recType As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetInventoryAuditFIs", New Object() {invAuditId, recType}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Needs the IAsyncResult returned by BeginGetInventoryAuditFIs. EndInvoke waits if the
        ''' call has not finished and rethrows any fault or transport error, so failures on the
        ''' Begin path surface here, not in Begin.
        ''' </summary>
        Public Function EndGetInventoryAuditFIs(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' With Nothing as the user state, a handler of GetInventoryAuditFIsCompleted cannot tell
        ''' overlapping calls of this operation apart by UserState.
        ''' </summary>
        Public Overloads Sub GetInventoryAuditFIsAsync(ByVal invAuditId As Integer, ByVal recType As Integer)
            Me.GetInventoryAuditFIsAsync(invAuditId, recType, Nothing)
        End Sub
        
        Public Overloads Sub GetInventoryAuditFIsAsync(ByVal invAuditId As Integer, ByVal recType As Integer, ByVal userState As Object)
            ' The SendOrPostCallback is built on the first asynchronous call and kept in the
            ' field, so later calls reuse one delegate instead of making a new one each time.
            If (Me.GetInventoryAuditFIsOperationCompleted Is Nothing) Then
                Me.GetInventoryAuditFIsOperationCompleted = AddressOf Me.OnGetInventoryAuditFIsOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context, so the completion
            ' callback, and through it the event, runs on that context, for example the UI thread
            ' when started from one.
            Me.InvokeAsync("GetInventoryAuditFIs", New Object() {invAuditId, recType}, Me.GetInventoryAuditFIsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' arg is the InvokeCompletedEventArgs that InvokeAsync posts back. Its Results, Error,
        ''' Cancelled and UserState are handed unchanged to the operation-specific event args.
        ''' </summary>
        Private Sub OnGetInventoryAuditFIsOperationCompleted(ByVal arg As Object)
            ' GetInventoryAuditFIsCompletedEvent is the hidden field Visual Basic creates for the
            ' event. Testing it skips the cast and the event args when nothing is attached, so a
            ' reply with no listener is dropped without notice.
            If (Not (Me.GetInventoryAuditFIsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetInventoryAuditFIsCompleted(Me, New GetInventoryAuditFIsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same binding as the method above, with one parameter. The xinvAudit text is escaped when
        ''' serialized, so any markup inside it travels as character data within a single element,
        ''' not as nested XML elements.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveInventoryAudit", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveInventoryAudit(ByVal xinvAudit As String) As String
            ' No input check happens on the client side. Empty text and Nothing both go to the
            ' service, and the service decides what string comes back.
            Dim results() As Object = Me.Invoke("SaveInventoryAudit", New Object() {xinvAudit})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' BeginInvoke looks up the same method name as the synchronous call, so the asynchronous
        ''' request has the same SOAPAction and element layout as SaveInventoryAudit.
        ''' </summary>
        Public Function BeginSaveInventoryAudit(ByVal xinvAudit As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveInventoryAudit", New Object() {xinvAudit}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' A failed save surfaces as an exception from EndInvoke rather than as a special return
        ''' value, so callers of this path need their own error handling around it.
        ''' </summary>
        Public Function EndSaveInventoryAudit(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveInventoryAuditAsync(ByVal xinvAudit As String)
            Me.SaveInventoryAuditAsync(xinvAudit, Nothing)
        End Sub
        
        Public Overloads Sub SaveInventoryAuditAsync(ByVal xinvAudit As String, ByVal userState As Object)
            ' The field stays Nothing until the first asynchronous save, so a client that only
            ' uses the synchronous path never creates the delegate.
            If (Me.SaveInventoryAuditOperationCompleted Is Nothing) Then
                Me.SaveInventoryAuditOperationCompleted = AddressOf Me.OnSaveInventoryAuditOperationCompleted
            End If
            ' Several saves may be in flight at once. Passing a distinct userState to each lets
            ' the SaveInventoryAuditCompleted handler tell their results apart.
            Me.InvokeAsync("SaveInventoryAudit", New Object() {xinvAudit}, Me.SaveInventoryAuditOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveInventoryAuditOperationCompleted(ByVal arg As Object)
            ' A failed or cancelled save still reaches this handler. Its outcome reaches
            ' subscribers through Error and Cancelled in the event args, and nothing is thrown on
            ' this thread.
            If (Not (Me.SaveInventoryAuditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveInventoryAuditCompleted(Me, New SaveInventoryAuditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Bound like the methods above. Only the action and element names differ, and those are
        ''' what the service uses to tell this operation apart from the other saves.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveEventRelationship", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveEventRelationship(ByVal xEventRelationship As String) As String
            ' The whole xEventRelationship string goes out as one element. The client neither
            ' parses nor validates it, so any problem with its content can only show up in the
            ' service's reply or fault.
            Dim results() As Object = Me.Invoke("SaveEventRelationship", New Object() {xEventRelationship})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Pairs with EndSaveEventRelationship. A callback that calls that End method must pass
        ''' along the IAsyncResult it receives.
        ''' </summary>
        Public Function BeginSaveEventRelationship(ByVal xEventRelationship As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveEventRelationship", New Object() {xEventRelationship}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the same string the synchronous SaveEventRelationship would have returned for
        ''' this request, or throws what that call would have thrown.
        ''' </summary>
        Public Function EndSaveEventRelationship(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveEventRelationshipAsync(ByVal xEventRelationship As String)
            Me.SaveEventRelationshipAsync(xEventRelationship, Nothing)
        End Sub
        
        Public Overloads Sub SaveEventRelationshipAsync(ByVal xEventRelationship As String, ByVal userState As Object)
            ' Same lazy setup as the other Async methods, but with its own field, so each
            ' operation's completions go only to its own handler and event.
            If (Me.SaveEventRelationshipOperationCompleted Is Nothing) Then
                Me.SaveEventRelationshipOperationCompleted = AddressOf Me.OnSaveEventRelationshipOperationCompleted
            End If
            ' Returns before the request is sent. Results arrive only through
            ' SaveEventRelationshipCompleted, so a caller that needs the reply must subscribe
            ' before calling.
            Me.InvokeAsync("SaveEventRelationship", New Object() {xEventRelationship}, Me.SaveEventRelationshipOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveEventRelationshipOperationCompleted(ByVal arg As Object)
            ' If no handler is attached by the time the reply arrives, the result, including any
            ' error, is discarded.
            If (Not (Me.SaveEventRelationshipCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveEventRelationshipCompleted(Me, New SaveEventRelationshipCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The two attributes are listed in the opposite order from the methods above. Order inside
        ''' an attribute list has no effect, so the binding and the extension are the same as
        ''' elsewhere.
        ''' </summary>
        <SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveInventoryAuditEntries", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveInventoryAuditEntries(ByVal xIAEs As String) As String
            ' xIAEs travels as escaped text in one element, however many records it describes, so
            ' the size of one request grows with the size of this string.
            Dim results() As Object = Me.Invoke("SaveInventoryAuditEntries", New Object() {xIAEs})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The callback may run on a thread-pool thread. Code in it that touches UI objects needs
        ''' to marshal back itself, unlike the Async overloads.
        ''' </summary>
        Public Function BeginSaveInventoryAuditEntries(ByVal xIAEs As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveInventoryAuditEntries", New Object() {xIAEs}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Calling this before the request completes blocks the calling thread until the reply or
        ''' an error arrives.
        ''' </summary>
        Public Function EndSaveInventoryAuditEntries(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveInventoryAuditEntriesAsync(ByVal xIAEs As String)
            Me.SaveInventoryAuditEntriesAsync(xIAEs, Nothing)
        End Sub
        
        Public Overloads Sub SaveInventoryAuditEntriesAsync(ByVal xIAEs As String, ByVal userState As Object)
            ' Lazy setup as in the other operations; the delegate points at
            ' OnSaveInventoryAuditEntriesOperationCompleted, which turns the raw completion into
            ' the typed event.
            If (Me.SaveInventoryAuditEntriesOperationCompleted Is Nothing) Then
                Me.SaveInventoryAuditEntriesOperationCompleted = AddressOf Me.OnSaveInventoryAuditEntriesOperationCompleted
            End If
            Me.InvokeAsync("SaveInventoryAuditEntries", New Object() {xIAEs}, Me.SaveInventoryAuditEntriesOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveInventoryAuditEntriesOperationCompleted(ByVal arg As Object)
            ' Same guard as the other handlers: no subscriber means no event args are built and
            ' the reply goes unused.
            If (Not (Me.SaveInventoryAuditEntriesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveInventoryAuditEntriesCompleted(Me, New SaveInventoryAuditEntriesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Binding for the high-risk criteria save; it uses the same namespaces and wrapped literal
        ''' style as the inventory audit methods, so only the method name separates it on the wire.
        ''' </summary>
        <SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveHighRiskCriterias", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveHighRiskCriterias(ByVal xmlHRCs As String) As String
            ' The parameter name xmlHRCs becomes the request's child element name, so renaming the
            ' parameter changes the message the service receives.
            Dim results() As Object = Me.Invoke("SaveHighRiskCriterias", New Object() {xmlHRCs})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same request as SaveHighRiskCriterias, started without blocking; asyncState is returned
        ''' untouched through the IAsyncResult.
        ''' </summary>
        Public Function BeginSaveHighRiskCriterias(ByVal xmlHRCs As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveHighRiskCriterias", New Object() {xmlHRCs}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Any fault raised for SaveHighRiskCriterias is rethrown here when the result is
        ''' collected.
        ''' </summary>
        Public Function EndSaveHighRiskCriterias(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveHighRiskCriteriasAsync(ByVal xmlHRCs As String)
            Me.SaveHighRiskCriteriasAsync(xmlHRCs, Nothing)
        End Sub
        
        Public Overloads Sub SaveHighRiskCriteriasAsync(ByVal xmlHRCs As String, ByVal userState As Object)
            If (Me.SaveHighRiskCriteriasOperationCompleted Is Nothing) Then
                Me.SaveHighRiskCriteriasOperationCompleted = AddressOf Me.OnSaveHighRiskCriteriasOperationCompleted
            End If
            ' userState is handed to InvokeAsync unchanged and comes back as UserState in
            ' SaveHighRiskCriteriasCompleted; CancelAsync on the base class takes this same object
            ' to cancel the pending call.
            Me.InvokeAsync("SaveHighRiskCriterias", New Object() {xmlHRCs}, Me.SaveHighRiskCriteriasOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveHighRiskCriteriasOperationCompleted(ByVal arg As Object)
            ' Raised only when a handler is attached; Error is set instead of a result when the
            ' call failed.
            If (Not (Me.SaveHighRiskCriteriasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveHighRiskCriteriasCompleted(Me, New SaveHighRiskCriteriasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The parameter xmlHRCMSs is serialized under its own name in the wrapper element, so its
        ''' name is part of the contract with the service.
        ''' </summary>
        <SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveHighRiskCriteriaVendorManualSets", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveHighRiskCriteriaVendorManualSets(ByVal xmlHRCMSs As String) As String
            ' Blocks the calling thread for the whole round trip, including any work the attached
            ' extension does on the message.
            Dim results() As Object = Me.Invoke("SaveHighRiskCriteriaVendorManualSets", New Object() {xmlHRCMSs})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts SaveHighRiskCriteriaVendorManualSets without blocking, and the Async overloads
        ''' below start the same request.
        ''' </summary>
        Public Function BeginSaveHighRiskCriteriaVendorManualSets(ByVal xmlHRCMSs As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveHighRiskCriteriaVendorManualSets", New Object() {xmlHRCMSs}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Element 0 holds the string reply; a Nothing reply stays Nothing.
        ''' </summary>
        Public Function EndSaveHighRiskCriteriaVendorManualSets(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveHighRiskCriteriaVendorManualSetsAsync(ByVal xmlHRCMSs As String)
            Me.SaveHighRiskCriteriaVendorManualSetsAsync(xmlHRCMSs, Nothing)
        End Sub
        
        Public Overloads Sub SaveHighRiskCriteriaVendorManualSetsAsync(ByVal xmlHRCMSs As String, ByVal userState As Object)
            ' The field is shared by every asynchronous call of this operation on this instance,
            ' and the check only ever assigns it once.
            If (Me.SaveHighRiskCriteriaVendorManualSetsOperationCompleted Is Nothing) Then
                Me.SaveHighRiskCriteriaVendorManualSetsOperationCompleted = AddressOf Me.OnSaveHighRiskCriteriaVendorManualSetsOperationCompleted
            End If
            Me.InvokeAsync("SaveHighRiskCriteriaVendorManualSets", New Object() {xmlHRCMSs}, Me.SaveHighRiskCriteriaVendorManualSetsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the raw completion into SaveHighRiskCriteriaVendorManualSetsCompletedEventArgs so
        ''' handlers get a typed reply together with the error, cancel flag and user state.
        ''' </summary>
        Private Sub OnSaveHighRiskCriteriaVendorManualSetsOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveHighRiskCriteriaVendorManualSetsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveHighRiskCriteriaVendorManualSetsCompleted(Me, New SaveHighRiskCriteriaVendorManualSetsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same wrapped literal binding and extension attribute as the other saves, for the
        ''' analysis results operation.
        ''' </summary>
        <SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveHighRiskAnalysisResults", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveHighRiskAnalysisResults(ByVal xmlHRAR As String) As String
            ' Passes xmlHRAR through as a single string with no transformation on the client side.
            Dim results() As Object = Me.Invoke("SaveHighRiskAnalysisResults", New Object() {xmlHRAR})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The same single-string request as SaveHighRiskAnalysisResults, started without waiting
        ''' for the reply.
        ''' </summary>
        Public Function BeginSaveHighRiskAnalysisResults(ByVal xmlHRAR As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveHighRiskAnalysisResults", New Object() {xmlHRAR}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult from BeginSaveHighRiskAnalysisResults; one from another
        ''' operation does not belong to this call.
        ''' </summary>
        Public Function EndSaveHighRiskAnalysisResults(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveHighRiskAnalysisResultsAsync(ByVal xmlHRAR As String)
            Me.SaveHighRiskAnalysisResultsAsync(xmlHRAR, Nothing)
        End Sub
        
        Public Overloads Sub SaveHighRiskAnalysisResultsAsync(ByVal xmlHRAR As String, ByVal userState As Object)
            ' Initialized on first use like the other completion fields, so calls after the first
            ' skip the AddressOf.
            If (Me.SaveHighRiskAnalysisResultsOperationCompleted Is Nothing) Then
                Me.SaveHighRiskAnalysisResultsOperationCompleted = AddressOf Me.OnSaveHighRiskAnalysisResultsOperationCompleted
            End If
            Me.InvokeAsync("SaveHighRiskAnalysisResults", New Object() {xmlHRAR}, Me.SaveHighRiskAnalysisResultsOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveHighRiskAnalysisResultsOperationCompleted(ByVal arg As Object)
            ' When there is no subscriber, the completion is ignored, which includes any failure
            ' reported in Error.
            If (Not (Me.SaveHighRiskAnalysisResultsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveHighRiskAnalysisResultsCompleted(Me, New SaveHighRiskAnalysisResultsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action name and method name end in lowercase fis, unlike GetInventoryAuditFIs. The
        ''' service distinguishes the two only by these strings, so their spelling must match what
        ''' the service declares.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveInventoryAuditfis", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveInventoryAuditfis(ByVal xFIs As String) As String
            ' The name passed to Invoke keeps the lowercase fis of this method's declaration;
            ' changing the case of one without the other makes the lookup fail at run time.
            Dim results() As Object = Me.Invoke("SaveInventoryAuditfis", New Object() {xFIs})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Uses the same lowercase method name for the asynchronous request, so it resolves to
        ''' SaveInventoryAuditfis and not to a differently cased name.
        ''' </summary>
        Public Function BeginSaveInventoryAuditfis(ByVal xFIs As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveInventoryAuditfis", New Object() {xFIs}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns or rethrows exactly what the synchronous SaveInventoryAuditfis would for the
        ''' same request.
        ''' </summary>
        Public Function EndSaveInventoryAuditfis(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveInventoryAuditfisAsync(ByVal xFIs As String)
            Me.SaveInventoryAuditfisAsync(xFIs, Nothing)
        End Sub
        
        Public Overloads Sub SaveInventoryAuditfisAsync(ByVal xFIs As String, ByVal userState As Object)
            If (Me.SaveInventoryAuditfisOperationCompleted Is Nothing) Then
                Me.SaveInventoryAuditfisOperationCompleted = AddressOf Me.OnSaveInventoryAuditfisOperationCompleted
            End If
            ' The lowercase name must match here too, since InvokeAsync resolves attributes by
            ' method name just as Invoke does.
            Me.InvokeAsync("SaveInventoryAuditfis", New Object() {xFIs}, Me.SaveInventoryAuditfisOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveInventoryAuditfisOperationCompleted(ByVal arg As Object)
            ' Raises SaveInventoryAuditfisCompleted only when a handler is attached; otherwise the
            ' reply is dropped.
            If (Not (Me.SaveInventoryAuditfisCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveInventoryAuditfisCompleted(Me, New SaveInventoryAuditfisCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Binding for the invoice save; its single string parameter is wrapped like the other
        ''' saves, with the attributes in the second of the two orders used in this class.
        ''' </summary>
        <SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveInventoryAuditInvoices", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveInventoryAuditInvoices(ByVal xIAIs As String) As String
            ' xIAIs is sent as one escaped text element; whatever records it holds are read only
            ' by the service.
            Dim results() As Object = Me.Invoke("SaveInventoryAuditInvoices", New Object() {xIAIs})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The callback receives the IAsyncResult that EndSaveInventoryAuditInvoices needs to
        ''' collect the reply.
        ''' </summary>
        Public Function BeginSaveInventoryAuditInvoices(ByVal xIAIs As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveInventoryAuditInvoices", New Object() {xIAIs}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits if the save is still running and rethrows any error, so a failure is seen only
        ''' when this is called.
        ''' </summary>
        Public Function EndSaveInventoryAuditInvoices(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveInventoryAuditInvoicesAsync(ByVal xIAIs As String)
            Me.SaveInventoryAuditInvoicesAsync(xIAIs, Nothing)
        End Sub
        
        Public Overloads Sub SaveInventoryAuditInvoicesAsync(ByVal xIAIs As String, ByVal userState As Object)
            ' The delegate is created once per instance and points at the invoice save handler
            ' below.
            If (Me.SaveInventoryAuditInvoicesOperationCompleted Is Nothing) Then
                Me.SaveInventoryAuditInvoicesOperationCompleted = AddressOf Me.OnSaveInventoryAuditInvoicesOperationCompleted
            End If
            Me.InvokeAsync("SaveInventoryAuditInvoices", New Object() {xIAIs}, Me.SaveInventoryAuditInvoicesOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveInventoryAuditInvoicesOperationCompleted(ByVal arg As Object)
            ' Skips building event args when no handler is attached to
            ' SaveInventoryAuditInvoicesCompleted.
            If (Not (Me.SaveInventoryAuditInvoicesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveInventoryAuditInvoicesCompleted(Me, New SaveInventoryAuditInvoicesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Read counterpart of the invoice save: it takes one integer id and returns a string built
        ''' by the service.
        ''' </summary>
        <SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetInventoryAuditInvoices", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetInventoryAuditInvoices(ByVal invAuditId As Integer) As String
            ' invAuditId is serialized as an integer element, and zero or negative values are sent
            ' as they are without any client check.
            Dim results() As Object = Me.Invoke("GetInventoryAuditInvoices", New Object() {invAuditId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' One-integer request started without blocking; the callback and asyncState work as in the
        ''' other Begin methods.
        ''' </summary>
        Public Function BeginGetInventoryAuditInvoices(ByVal invAuditId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetInventoryAuditInvoices", New Object() {invAuditId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the invoice string for the request started with this IAsyncResult, or rethrows
        ''' its error.
        ''' </summary>
        Public Function EndGetInventoryAuditInvoices(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetInventoryAuditInvoicesAsync(ByVal invAuditId As Integer)
            Me.GetInventoryAuditInvoicesAsync(invAuditId, Nothing)
        End Sub
        
        Public Overloads Sub GetInventoryAuditInvoicesAsync(ByVal invAuditId As Integer, ByVal userState As Object)
            ' Lazy delegate setup as elsewhere; this field is separate from the save-invoices one,
            ' so the two operations never share a handler.
            If (Me.GetInventoryAuditInvoicesOperationCompleted Is Nothing) Then
                Me.GetInventoryAuditInvoicesOperationCompleted = AddressOf Me.OnGetInventoryAuditInvoicesOperationCompleted
            End If
            Me.InvokeAsync("GetInventoryAuditInvoices", New Object() {invAuditId}, Me.GetInventoryAuditInvoicesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetInventoryAuditInvoicesOperationCompleted(ByVal arg As Object)
            ' GetInventoryAuditInvoicesCompleted is raised on the captured context only when
            ' something subscribes to it.
            If (Not (Me.GetInventoryAuditInvoicesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetInventoryAuditInvoicesCompleted(Me, New GetInventoryAuditInvoicesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Binding for the call that takes an audit id plus two list strings, with three child
        ''' elements in the wrapped request.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetInvAudit_ChangeExcludeList", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInvAudit_ChangeExcludeList(ByVal invAuditID As Integer, ByVal includeList As String, ByVal excludeList As String) As String
            ' Values match parameters by position: invAuditID, includeList, excludeList. Swapping
            ' the two strings in this array would send each list under the other's element name
            ' without any error.
            Dim results() As Object = Me.Invoke("GetInvAudit_ChangeExcludeList", New Object() {invAuditID, includeList, excludeList})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the three-argument request without blocking. The returned IAsyncResult is what
        ''' EndInvoke needs to obtain the string reply in element 0, as with the other End methods.
        ''' </summary>
        Public Function BeginGetInvAudit_ChangeExcludeList(ByVal invAuditID As Integer, ByVal includeList As String, ByVal excludeList As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetInvAudit_ChangeExcludeList", New Object() {invAuditID, includeList, excludeList}, callback, asyncState)
        End Function
        
    End Class
    
End Namespace
