' A SOAP client proxy for a vendor web service that fetches and saves fines, complaints, resolved
' complaints, corrective actions, corrective action plans and term-disqualification events, with
' every payload and result passed as a string. Each operation can be called three ways: a blocking
' method built on Invoke, a Begin/End pair built on BeginInvoke and EndInvoke, and an event-based
' XxxAsync overload pair built on InvokeAsync. All three routes pass the operation name as a
' string, and the base class uses it to find the attributed blocking method, so the SOAP binding
' and extension declared there govern every route. The event-based route uses per-instance
' delegate fields, created on first use, and one private handler per operation that turns the base
' class's InvokeCompletedEventArgs into a typed event.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VendorServices
    
    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback for the event-based SaveFine call; InvokeAsync takes a
        ''' SendOrPostCallback, whose single Object parameter is why the completion data arrives
        ''' untyped.
        ''' </summary>
        Private Sub OnSaveFineOperationCompleted(ByVal arg As Object)
            ' SaveFineCompletedEvent is the hidden delegate field Visual Basic generates for the
            ' SaveFineCompleted event; with no handler attached it is Nothing, and the result,
            ' including any error, is dropped without building event args.
            If (Not (Me.SaveFineCompletedEvent) Is Nothing) Then
                ' The cast holds for calls started through InvokeAsync, which supplies this type;
                ' Results carries the decoded return values, while Error, Cancelled and UserState
                ' describe how the call ended.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event is raised for failed and cancelled calls too, so handlers must check
                ' Error and Cancelled before using the result.
                RaiseEvent SaveFineCompleted(Me, New SaveFineCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' These attributes set the SOAPAction, the request and response namespaces, literal
        ''' encoding and a wrapper element named after the operation, and attach
        ''' CompressionSoapExtensionAttribute to the messages. Invoke, BeginInvoke and InvokeAsync
        ''' all look this method up by the name string "GetFine", so the attributes apply to all
        ''' three routes; renaming the method without changing the strings breaks the lookup.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetFine", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetFine(ByVal fineId As Integer) As <System.Xml.Serialization.XmlElementAttribute("GetFineResult")> String
            ' Invoke blocks until the response arrives and writes the array, in order, as children
            ' of the wrapped request, so the array order must match this method's parameter order;
            ' a SOAP fault surfaces as a SoapException and a transport failure as a WebException.
            Dim results() As Object = Me.Invoke("GetFine", New Object() {fineId})
            ' In wrapped style the return value is the first entry of results, read from the
            ' GetFineResult element named on the return type; it may be Nothing if the service
            ' sends no value.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFine(ByVal fineId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking; callback runs on a background thread once
            ' the response is in, and asyncState comes back as the AsyncState of the returned
            ' IAsyncResult.
            Return Me.BeginInvoke("GetFine", New Object() {fineId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFine(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call is still running and rethrows any fault or transport
            ' error here rather than in BeginGetFine; pass only the IAsyncResult that BeginGetFine
            ' returned.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same single-result extraction as the blocking GetFine.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFineAsync(ByVal fineId As Integer)
            ' Passes Nothing as userState, so the base class does not key this call; several such
            ' calls may overlap, but none can be singled out for CancelAsync.
            Me.GetFineAsync(fineId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFineAsync(ByVal fineId As Integer, ByVal userState As Object)
            ' The delegate is created on the first call and kept in a field for later calls on
            ' this instance, so one handler serves every pending GetFine request and they are told
            ' apart only by userState.
            If (Me.GetFineOperationCompleted Is Nothing) Then
                Me.GetFineOperationCompleted = AddressOf Me.OnGetFineOperationCompleted
            End If
            ' InvokeAsync returns at once and posts completion through the synchronization context
            ' current at this call, so on a UI thread the handler runs back on that thread. A
            ' non-Nothing userState must differ from every other pending call's state, because the
            ' base class keys outstanding calls on it and rejects a duplicate.
            Me.InvokeAsync("GetFine", New Object() {fineId}, Me.GetFineOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFineOperationCompleted(ByVal arg As Object)
            ' Skipping the work when no handler is attached means an unobserved GetFine error
            ' vanishes silently.
            If (Not (Me.GetFineCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' GetFineCompletedEventArgs receives the raw Results array unchanged, along with
                ' the error, cancellation flag and caller's state.
                RaiseEvent GetFineCompleted(Me, New GetFineCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveComplaint", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveComplaint(ByVal startDate As Date, ByVal eventDescription As String, ByVal complaintXml As String) As <System.Xml.Serialization.XmlElementAttribute("SaveComplaintResult")> String
            ' The three values go into the wrapped SaveComplaint request in this order. startDate
            ' is a Date, so XmlSerializer writes it as an xs:dateTime that includes the time part;
            ' complaintXml is a String, so its markup travels escaped as text inside one element
            ' rather than as nested XML nodes.
            Dim results() As Object = Me.Invoke("SaveComplaint", New Object() {startDate, eventDescription, complaintXml})
            ' The service's reply to the save comes from SaveComplaintResult; this proxy neither
            ' parses nor checks it, so callers must interpret it themselves.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveComplaint(ByVal startDate As Date, ByVal eventDescription As String, ByVal complaintXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Builds its own argument array, the same as the blocking call's; when the operation's
            ' parameters change, every route's array must change with it.
            Return Me.BeginInvoke("SaveComplaint", New Object() {startDate, eventDescription, complaintXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveComplaint(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Any fault from the save is rethrown here, after BeginSaveComplaint has already
            ' returned.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveComplaintAsync(ByVal startDate As Date, ByVal eventDescription As String, ByVal complaintXml As String)
            ' Delegates to the full overload with no userState, so this call cannot be cancelled
            ' individually.
            Me.SaveComplaintAsync(startDate, eventDescription, complaintXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveComplaintAsync(ByVal startDate As Date, ByVal eventDescription As String, ByVal complaintXml As String, ByVal userState As Object)
            If (Me.SaveComplaintOperationCompleted Is Nothing) Then
                ' Created once per client instance; later SaveComplaintAsync calls reuse the same
                ' delegate.
                Me.SaveComplaintOperationCompleted = AddressOf Me.OnSaveComplaintOperationCompleted
            End If
            ' Argument order matches SaveComplaint; a repeated non-Nothing userState while an
            ' earlier save is still pending is rejected by the base class.
            Me.InvokeAsync("SaveComplaint", New Object() {startDate, eventDescription, complaintXml}, Me.SaveComplaintOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveComplaintOperationCompleted(ByVal arg As Object)
            ' Checks the SaveComplaintCompleted backing field, so saves finishing with nobody
            ' listening leave no trace of success or failure.
            If (Not (Me.SaveComplaintCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveComplaintCompleted(Me, New SaveComplaintCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetComplaint", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetComplaint(ByVal complaintId As Integer) As <System.Xml.Serialization.XmlElementAttribute("GetComplaintResult")> String
            ' The complaint id is sent as an xs:int; what an unknown id returns is up to the
            ' service, and a SOAP fault it raises surfaces here as a SoapException.
            Dim results() As Object = Me.Invoke("GetComplaint", New Object() {complaintId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetComplaint(ByVal complaintId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of GetComplaint; the result is collected with EndGetComplaint.
            Return Me.BeginInvoke("GetComplaint", New Object() {complaintId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetComplaint(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the GetComplaintResult string, which may be Nothing if the service sends no
            ' value.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetComplaintAsync(ByVal complaintId As Integer)
            Me.GetComplaintAsync(complaintId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetComplaintAsync(ByVal complaintId As Integer, ByVal userState As Object)
            If (Me.GetComplaintOperationCompleted Is Nothing) Then
                ' Lazily binds OnGetComplaintOperationCompleted, so the first call pays for the
                ' delegate and later ones reuse it.
                Me.GetComplaintOperationCompleted = AddressOf Me.OnGetComplaintOperationCompleted
            End If
            ' Completion is routed to OnGetComplaintOperationCompleted, which raises
            ' GetComplaintCompleted with userState echoed back.
            Me.InvokeAsync("GetComplaint", New Object() {complaintId}, Me.GetComplaintOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetComplaintOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetComplaintCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args carry the returned complaint string in Results; Error is set
                ' instead when the call failed.
                RaiseEvent GetComplaintCompleted(Me, New GetComplaintCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveResolvedComplaint", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveResolvedComplaint(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal resolvedComplaintXml As String) As <System.Xml.Serialization.XmlElementAttribute("SaveResolvedComplaintResult")> String
            ' Four values in this order: a Date written as xs:dateTime, parentId as xs:int,
            ' isEvent as xs:boolean, and the resolved-complaint payload as escaped text; swapping
            ' entries would send the wrong values under the wrong element names.
            Dim results() As Object = Me.Invoke("SaveResolvedComplaint", New Object() {startDate, parentId, isEvent, resolvedComplaintXml})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveResolvedComplaint(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal resolvedComplaintXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same four-value array as the blocking call, followed by the callback and state that
            ' BeginInvoke hands back on completion.
            Return Me.BeginInvoke("SaveResolvedComplaint", New Object() {startDate, parentId, isEvent, resolvedComplaintXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveResolvedComplaint(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' EndInvoke rethrows any failure of the save, and the first result is the
            ' SaveResolvedComplaintResult string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveResolvedComplaintAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal resolvedComplaintXml As String)
            ' Forwards with Nothing as userState; overlapping saves are allowed but cannot be
            ' cancelled individually.
            Me.SaveResolvedComplaintAsync(startDate, parentId, isEvent, resolvedComplaintXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveResolvedComplaintAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal resolvedComplaintXml As String, ByVal userState As Object)
            If (Me.SaveResolvedComplaintOperationCompleted Is Nothing) Then
                ' The per-instance delegate for this operation is created on first use and shared
                ' by all later calls.
                Me.SaveResolvedComplaintOperationCompleted = AddressOf Me.OnSaveResolvedComplaintOperationCompleted
            End If
            ' Returns immediately; the outcome arrives only through
            ' SaveResolvedComplaintCompleted, so a caller with no handler never sees errors.
            Me.InvokeAsync("SaveResolvedComplaint", New Object() {startDate, parentId, isEvent, resolvedComplaintXml}, Me.SaveResolvedComplaintOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveResolvedComplaintOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveResolvedComplaintCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised on the synchronization context captured when SaveResolvedComplaintAsync
                ' was called.
                RaiseEvent SaveResolvedComplaintCompleted(Me, New SaveResolvedComplaintCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetResolvedComplaint", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetResolvedComplaint(ByVal resolvedComplaintId As Integer) As <System.Xml.Serialization.XmlElementAttribute("GetResolvedComplaintResult")> String
            ' Blocking fetch by id; the returned string comes from the GetResolvedComplaintResult
            ' element.
            Dim results() As Object = Me.Invoke("GetResolvedComplaint", New Object() {resolvedComplaintId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetResolvedComplaint(ByVal resolvedComplaintId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the fetch; pass the returned IAsyncResult to EndGetResolvedComplaint exactly
            ' once.
            Return Me.BeginInvoke("GetResolvedComplaint", New Object() {resolvedComplaintId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetResolvedComplaint(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Rethrows any fault or transport error, otherwise returns the first result as a
            ' string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetResolvedComplaintAsync(ByVal resolvedComplaintId As Integer)
            Me.GetResolvedComplaintAsync(resolvedComplaintId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetResolvedComplaintAsync(ByVal resolvedComplaintId As Integer, ByVal userState As Object)
            If (Me.GetResolvedComplaintOperationCompleted Is Nothing) Then
                ' Shared delegate for every GetResolvedComplaintAsync call on this instance.
                Me.GetResolvedComplaintOperationCompleted = AddressOf Me.OnGetResolvedComplaintOperationCompleted
            End If
            ' The resolved-complaint id is the only argument; userState is passed through to the
            ' completed event unchanged.
            Me.InvokeAsync("GetResolvedComplaint", New Object() {resolvedComplaintId}, Me.GetResolvedComplaintOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetResolvedComplaintOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetResolvedComplaintCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the base args so handlers receive the GetResolvedComplaint result through
                ' GetResolvedComplaintCompletedEventArgs.
                RaiseEvent GetResolvedComplaintCompleted(Me, New GetResolvedComplaintCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveCorrectiveAction", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveCorrectiveAction(ByVal startDate As String, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal CorrectiveActionXml As String) As <System.Xml.Serialization.XmlElementAttribute("SaveCorrectiveActionResult")> String
            ' Unlike the complaint saves, startDate is a String here and is sent exactly as given
            ' with no date formatting, so the caller must supply text in the form the service
            ' expects; parentId, isEvent and the payload follow in that order.
            Dim results() As Object = Me.Invoke("SaveCorrectiveAction", New Object() {startDate, parentId, isEvent, CorrectiveActionXml})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveCorrectiveAction(ByVal startDate As String, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal CorrectiveActionXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Builds the same String-dated argument array as SaveCorrectiveAction; keeping
            ' startDate a String in every route keeps the request identical.
            Return Me.BeginInvoke("SaveCorrectiveAction", New Object() {startDate, parentId, isEvent, CorrectiveActionXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveCorrectiveAction(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The SaveCorrectiveActionResult string, returned unparsed.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveCorrectiveActionAsync(ByVal startDate As String, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal CorrectiveActionXml As String)
            ' No userState, so the completed event carries Nothing and the call is not keyed for
            ' cancellation.
            Me.SaveCorrectiveActionAsync(startDate, parentId, isEvent, CorrectiveActionXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveCorrectiveActionAsync(ByVal startDate As String, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal CorrectiveActionXml As String, ByVal userState As Object)
            If (Me.SaveCorrectiveActionOperationCompleted Is Nothing) Then
                ' Binds the handler once; reassigning the field would have no effect on calls
                ' already in flight, which keep their own reference.
                Me.SaveCorrectiveActionOperationCompleted = AddressOf Me.OnSaveCorrectiveActionOperationCompleted
            End If
            ' Same argument order as the blocking call; the completion is posted back through the
            ' captured synchronization context.
            Me.InvokeAsync("SaveCorrectiveAction", New Object() {startDate, parentId, isEvent, CorrectiveActionXml}, Me.SaveCorrectiveActionOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveCorrectiveActionOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveCorrectiveActionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers should test Error before reading the result, because a failed save
                ' raises this event too.
                RaiseEvent SaveCorrectiveActionCompleted(Me, New SaveCorrectiveActionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetCorrectiveAction", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetCorrectiveAction(ByVal CorrectiveActionID As Integer) As <System.Xml.Serialization.XmlElementAttribute("GetCorrectiveActionResult")> String
            ' Sends the corrective-action id as xs:int and returns GetCorrectiveActionResult.
            Dim results() As Object = Me.Invoke("GetCorrectiveAction", New Object() {CorrectiveActionID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetCorrectiveAction(ByVal CorrectiveActionID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous start; asyncState is returned to the callback through the IAsyncResult.
            Return Me.BeginInvoke("GetCorrectiveAction", New Object() {CorrectiveActionID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetCorrectiveAction(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A failed call throws here, not in BeginGetCorrectiveAction.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCorrectiveActionAsync(ByVal CorrectiveActionID As Integer)
            Me.GetCorrectiveActionAsync(CorrectiveActionID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCorrectiveActionAsync(ByVal CorrectiveActionID As Integer, ByVal userState As Object)
            If (Me.GetCorrectiveActionOperationCompleted Is Nothing) Then
                ' Created on the first GetCorrectiveActionAsync call and reused after that.
                Me.GetCorrectiveActionOperationCompleted = AddressOf Me.OnGetCorrectiveActionOperationCompleted
            End If
            ' Returns without waiting; the result arrives through GetCorrectiveActionCompleted.
            Me.InvokeAsync("GetCorrectiveAction", New Object() {CorrectiveActionID}, Me.GetCorrectiveActionOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCorrectiveActionOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCorrectiveActionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCorrectiveActionCompleted(Me, New GetCorrectiveActionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetCorrectiveActionPlan", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetCorrectiveActionPlan(ByVal CorrectiveActionPlanID As Integer) As <System.Xml.Serialization.XmlElementAttribute("GetCorrectiveActionPlanResult")> String
            ' Fetches a plan by id; the element name GetCorrectiveActionPlanResult must match the
            ' service's response for the value to be found.
            Dim results() As Object = Me.Invoke("GetCorrectiveActionPlan", New Object() {CorrectiveActionPlanID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetCorrectiveActionPlan(ByVal CorrectiveActionPlanID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of GetCorrectiveActionPlan; its end must be collected with
            ' EndGetCorrectiveActionPlan.
            Return Me.BeginInvoke("GetCorrectiveActionPlan", New Object() {CorrectiveActionPlanID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetCorrectiveActionPlan(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the plan string from the first result slot after EndInvoke has rethrown any
            ' error.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCorrectiveActionPlanAsync(ByVal CorrectiveActionPlanID As Integer)
            Me.GetCorrectiveActionPlanAsync(CorrectiveActionPlanID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCorrectiveActionPlanAsync(ByVal CorrectiveActionPlanID As Integer, ByVal userState As Object)
            If (Me.GetCorrectiveActionPlanOperationCompleted Is Nothing) Then
                ' One delegate per client instance, shared by every pending plan fetch.
                Me.GetCorrectiveActionPlanOperationCompleted = AddressOf Me.OnGetCorrectiveActionPlanOperationCompleted
            End If
            ' A non-Nothing userState must be unique among pending calls on this instance.
            Me.InvokeAsync("GetCorrectiveActionPlan", New Object() {CorrectiveActionPlanID}, Me.GetCorrectiveActionPlanOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCorrectiveActionPlanOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCorrectiveActionPlanCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCorrectiveActionPlanCompleted(Me, New GetCorrectiveActionPlanCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveCorrectiveActionPlan", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveCorrectiveActionPlan(ByVal startDate As String, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal CorrectiveActionPlanXml As String) As <System.Xml.Serialization.XmlElementAttribute("SaveCorrectiveActionPlanResult")> String
            ' Same shape as SaveCorrectiveAction: startDate travels as plain text, then parentId,
            ' isEvent and the plan payload, in the order the wrapped request expects.
            Dim results() As Object = Me.Invoke("SaveCorrectiveActionPlan", New Object() {startDate, parentId, isEvent, CorrectiveActionPlanXml})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveCorrectiveActionPlan(ByVal startDate As String, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal CorrectiveActionPlanXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Mirrors the blocking call's argument array, adding the callback and state.
            Return Me.BeginInvoke("SaveCorrectiveActionPlan", New Object() {startDate, parentId, isEvent, CorrectiveActionPlanXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveCorrectiveActionPlan(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Rethrows any failure and returns the SaveCorrectiveActionPlanResult string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveCorrectiveActionPlanAsync(ByVal startDate As String, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal CorrectiveActionPlanXml As String)
            Me.SaveCorrectiveActionPlanAsync(startDate, parentId, isEvent, CorrectiveActionPlanXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveCorrectiveActionPlanAsync(ByVal startDate As String, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal CorrectiveActionPlanXml As String, ByVal userState As Object)
            If (Me.SaveCorrectiveActionPlanOperationCompleted Is Nothing) Then
                ' Lazily created and cached, like the other operations' completion delegates.
                Me.SaveCorrectiveActionPlanOperationCompleted = AddressOf Me.OnSaveCorrectiveActionPlanOperationCompleted
            End If
            ' Completion goes to OnSaveCorrectiveActionPlanOperationCompleted on the captured
            ' synchronization context.
            Me.InvokeAsync("SaveCorrectiveActionPlan", New Object() {startDate, parentId, isEvent, CorrectiveActionPlanXml}, Me.SaveCorrectiveActionPlanOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveCorrectiveActionPlanOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveCorrectiveActionPlanCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the raw results, error, cancellation flag and userState into the typed
                ' args.
                RaiseEvent SaveCorrectiveActionPlanCompleted(Me, New SaveCorrectiveActionPlanCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveTermDisqualificationEvent", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveTermDisqualificationEvent(ByVal startDate As Date, ByVal eventDescription As String, ByVal termDisqualificationXml As String) As <System.Xml.Serialization.XmlElementAttribute("SaveTermDisqualificationEventResult")> String
            ' Same argument shape as SaveComplaint: a Date written as xs:dateTime, a description
            ' string and an escaped payload string, in this order.
            Dim results() As Object = Me.Invoke("SaveTermDisqualificationEvent", New Object() {startDate, eventDescription, termDisqualificationXml})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveTermDisqualificationEvent(ByVal startDate As Date, ByVal eventDescription As String, ByVal termDisqualificationXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the save in the background; collect it with EndSaveTermDisqualificationEvent.
            Return Me.BeginInvoke("SaveTermDisqualificationEvent", New Object() {startDate, eventDescription, termDisqualificationXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveTermDisqualificationEvent(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Any fault from the save surfaces here; otherwise returns the service's result
            ' string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveTermDisqualificationEventAsync(ByVal startDate As Date, ByVal eventDescription As String, ByVal termDisqualificationXml As String)
            ' Forwards with no userState, so the completed event reports Nothing as its state.
            Me.SaveTermDisqualificationEventAsync(startDate, eventDescription, termDisqualificationXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveTermDisqualificationEventAsync(ByVal startDate As Date, ByVal eventDescription As String, ByVal termDisqualificationXml As String, ByVal userState As Object)
            If (Me.SaveTermDisqualificationEventOperationCompleted Is Nothing) Then
                ' Binds this operation's handler on first use; later calls reuse it.
                Me.SaveTermDisqualificationEventOperationCompleted = AddressOf Me.OnSaveTermDisqualificationEventOperationCompleted
            End If
            ' Returns at once; success or failure is reported only through
            ' SaveTermDisqualificationEventCompleted.
            Me.InvokeAsync("SaveTermDisqualificationEvent", New Object() {startDate, eventDescription, termDisqualificationXml}, Me.SaveTermDisqualificationEventOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveTermDisqualificationEventOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the outcome of the save, including any error, is
            ' discarded.
            If (Not (Me.SaveTermDisqualificationEventCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveTermDisqualificationEventCompleted(Me, New SaveTermDisqualificationEventCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
