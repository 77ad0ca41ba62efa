' Extends the SOAP client proxy with calls to a vendor web service covering abuse records, monitor
' areas, sanction point totals, online price surveys, online applications and a vendor file
' transmission. Each operation can be called three ways: a blocking method that calls Invoke and
' returns element 0 of the results as a String, a Begin/End pair on the IAsyncResult pattern, and
' a pair of Async overloads. The Async overloads send completion through a private handler that
' raises a Completed event. What ties each call to its web method is the operation name string and
' the order of values in the argument array, so both must match the method signatures and the
' SoapDocumentMethodAttribute settings. The per-operation completion delegate fields are shared
' instance state, set the first time the matching Async overload runs.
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
        Public Function BeginTransmitEBTVendorFile(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' New Object(-1) {} is an empty array, so the request carries no parameters.
            ' BeginInvoke returns at once and the callback, if given, fires when the response
            ' arrives. The returned IAsyncResult must then be handed to EndTransmitEBTVendorFile
            ' to collect the value.
            Return Me.BeginInvoke("TransmitEBTVendorFile", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndTransmitEBTVendorFile(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke blocks until the call started by the matching BeginInvoke has finished.
            ' Any SOAP fault or transport error from that call is thrown here, not in the Begin
            ' method, so exception handling belongs around the End call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 holds the web method's return value. With Option Strict Off this CType is
            ' a late-bound conversion, and a Nothing result gives a Nothing string rather than an
            ' exception.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub TransmitEBTVendorFileAsync()
            ' Passes Nothing as userState, so a caller using this overload cannot tell overlapping
            ' calls apart in the Completed event or cancel one by its state object.
            Me.TransmitEBTVendorFileAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TransmitEBTVendorFileAsync(ByVal userState As Object)
            ' The delegate is created only when the field is still Nothing, so every later call on
            ' this proxy reuses the same callback instead of building a new one.
            If (Me.TransmitEBTVendorFileOperationCompleted Is Nothing) Then
                Me.TransmitEBTVendorFileOperationCompleted = AddressOf Me.OnTransmitEBTVendorFileOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context, so the completion
            ' callback, and the Completed event it raises, run back on that context (for example
            ' the UI thread in a forms application).
            Me.InvokeAsync("TransmitEBTVendorFile", New Object(-1) {}, Me.TransmitEBTVendorFileOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges InvokeAsync's untyped callback to the strongly typed
        ''' TransmitEBTVendorFileCompleted event.
        ''' </summary>
        Private Sub OnTransmitEBTVendorFileOperationCompleted(ByVal arg As Object)
            ' Testing the compiler-generated event backing field skips building event args when no
            ' handler is attached, so a fire-and-forget call quietly drops its result and any
            ' error.
            If (Not (Me.TransmitEBTVendorFileCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands its callback an InvokeCompletedEventArgs, which is why this
                ' narrowing cast is expected to hold.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState pass through unchanged. Nothing is
                ' thrown at this point on failure, so handlers need to test Error and Cancelled
                ' before using the result.
                RaiseEvent TransmitEBTVendorFileCompleted(Me, New TransmitEBTVendorFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveAbusesNoted", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function SaveAbusesNoted(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal abuses() As Abuse) As String
            ' Arguments are matched by position. Because the parameter style is Wrapped and the
            ' binding is Literal, they are serialized in this order as child elements of a
            ' SaveAbusesNoted wrapper in the request namespace. For example, startDate, parentId
            ' 7, isEvent True and three Abuse objects make a four-item array whose last item is
            ' the three-element abuses array.
            Dim results() As Object = Me.Invoke("SaveAbusesNoted", New Object() {startDate, parentId, isEvent, abuses})
            ' The service's string reply is returned as is; the client does no parsing or checking
            ' of it.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveAbusesNoted(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal abuses() As Abuse, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Builds the same four-item array as the blocking call. Each form builds its own copy,
            ' so a change to the signature must be made in every one of them.
            Return Me.BeginInvoke("SaveAbusesNoted", New Object() {startDate, parentId, isEvent, abuses}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveAbusesNoted(ByVal asyncResult As System.IAsyncResult) As String
            ' Must receive the IAsyncResult returned by BeginSaveAbusesNoted. Passing one from a
            ' different operation would return that operation's results.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Mirrors the blocking call: element 0 is converted to String and returned to the
            ' caller.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveAbusesNotedAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal abuses() As Abuse)
            ' Convenience overload that delegates with a Nothing userState, so all of the real
            ' work stays in the five-argument form.
            Me.SaveAbusesNotedAsync(startDate, parentId, isEvent, abuses, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveAbusesNotedAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal abuses() As Abuse, ByVal userState As Object)
            ' Lazily binds the completion delegate once per proxy instance; later calls reuse it.
            If (Me.SaveAbusesNotedOperationCompleted Is Nothing) Then
                ' AddressOf on the private handler gives InvokeAsync a SendOrPostCallback, which
                ' it calls with the completion args.
                Me.SaveAbusesNotedOperationCompleted = AddressOf Me.OnSaveAbusesNotedOperationCompleted
            End If
            ' userState is passed to HttpWebClientProtocol, which also accepts it in
            ' CancelAsync(userState). Giving each pending call its own state object lets one call
            ' be cancelled and lets the handler match results to requests.
            Me.InvokeAsync("SaveAbusesNoted", New Object() {startDate, parentId, isEvent, abuses}, Me.SaveAbusesNotedOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the asynchronous SaveAbusesNoted call finishes, whether it succeeded, faulted
        ''' or was cancelled.
        ''' </summary>
        Private Sub OnSaveAbusesNotedOperationCompleted(ByVal arg As Object)
            ' When no handler is subscribed, the event args are never built and the outcome is
            ' discarded.
            If (Not (Me.SaveAbusesNotedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the raw results array in SaveAbusesNotedCompletedEventArgs so that
                ' subscribers receive the same string the blocking call would return.
                RaiseEvent SaveAbusesNotedCompleted(Me, New SaveAbusesNotedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetAbuse", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetAbuse(ByVal abuseId As Integer) As String
            ' The Integer id is boxed into a one-item array; for example, GetAbuse(42) sends {42}
            ' and returns whatever string the service placed in results(0).
            Dim results() As Object = Me.Invoke("GetAbuse", New Object() {abuseId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAbuse(ByVal abuseId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Takes the same single-argument array as GetAbuse, followed by the standard callback
            ' and state arguments.
            Return Me.BeginInvoke("GetAbuse", New Object() {abuseId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAbuse(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the GetAbuse call has finished and rethrows any error it hit.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAbuseAsync(ByVal abuseId As Integer)
            ' Forwards to the two-argument overload with no user state.
            Me.GetAbuseAsync(abuseId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAbuseAsync(ByVal abuseId As Integer, ByVal userState As Object)
            ' Same lazy, one-time delegate setup as the other operations, kept in its own field so
            ' that operations do not share handlers.
            If (Me.GetAbuseOperationCompleted Is Nothing) Then
                Me.GetAbuseOperationCompleted = AddressOf Me.OnGetAbuseOperationCompleted
            End If
            ' Starts the call without blocking; the result arrives through
            ' OnGetAbuseOperationCompleted.
            Me.InvokeAsync("GetAbuse", New Object() {abuseId}, Me.GetAbuseOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAbuseOperationCompleted(ByVal arg As Object)
            ' Skips the work when nobody listens to GetAbuseCompleted.
            If (Not (Me.GetAbuseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the framework's completion data into the operation-specific args type.
                RaiseEvent GetAbuseCompleted(Me, New GetAbuseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetMonitorArea", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMonitorArea(ByVal monitorAreaId As String) As String
            ' Unlike GetAbuse, the id here is a String, so it is sent as text without any numeric
            ' conversion. A Nothing id is still placed in the array as a Nothing element.
            Dim results() As Object = Me.Invoke("GetMonitorArea", New Object() {monitorAreaId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMonitorArea(ByVal monitorAreaId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Mirrors GetMonitorArea's argument array for the IAsyncResult pattern.
            Return Me.BeginInvoke("GetMonitorArea", New Object() {monitorAreaId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMonitorArea(ByVal asyncResult As System.IAsyncResult) As String
            ' Ends the GetMonitorArea call and surfaces any fault raised while it ran.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The monitor-area reply comes back as a single string, converted from element 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMonitorAreaAsync(ByVal monitorAreaId As String)
            ' Delegates with Nothing as the state object.
            Me.GetMonitorAreaAsync(monitorAreaId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMonitorAreaAsync(ByVal monitorAreaId As String, ByVal userState As Object)
            ' The delegate field is only assigned while it is still Nothing, so this assignment
            ' runs at most once per proxy.
            If (Me.GetMonitorAreaOperationCompleted Is Nothing) Then
                Me.GetMonitorAreaOperationCompleted = AddressOf Me.OnGetMonitorAreaOperationCompleted
            End If
            ' Queues the request; control returns to the caller before any response exists.
            Me.InvokeAsync("GetMonitorArea", New Object() {monitorAreaId}, Me.GetMonitorAreaOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMonitorAreaOperationCompleted(ByVal arg As Object)
            ' The event is raised only when GetMonitorAreaCompleted has at least one handler.
            If (Not (Me.GetMonitorAreaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands results, error, cancel flag and state to subscribers in a single args
                ' object.
                RaiseEvent GetMonitorAreaCompleted(Me, New GetMonitorAreaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetMonitorAreaData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetMonitorAreaData() As String
            ' Fetches the monitor-area data without any parameters, so the request wrapper element
            ' carries no children.
            Dim results() As Object = Me.Invoke("GetMonitorAreaData", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMonitorAreaData(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the parameterless call; pair it with EndGetMonitorAreaData.
            Return Me.BeginInvoke("GetMonitorAreaData", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMonitorAreaData(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for and unwraps the reply from BeginGetMonitorAreaData.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMonitorAreaDataAsync()
            ' No-state convenience overload.
            Me.GetMonitorAreaDataAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMonitorAreaDataAsync(ByVal userState As Object)
            ' One-time binding of the completion callback for this operation.
            If (Me.GetMonitorAreaDataOperationCompleted Is Nothing) Then
                Me.GetMonitorAreaDataOperationCompleted = AddressOf Me.OnGetMonitorAreaDataOperationCompleted
            End If
            ' The empty argument array must match the parameterless signature of the blocking
            ' method.
            Me.InvokeAsync("GetMonitorAreaData", New Object(-1) {}, Me.GetMonitorAreaDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMonitorAreaDataOperationCompleted(ByVal arg As Object)
            ' Avoids allocating event args when there are no subscribers.
            If (Not (Me.GetMonitorAreaDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GetMonitorAreaDataCompleted with the data string contained in the
                ' results.
                RaiseEvent GetMonitorAreaDataCompleted(Me, New GetMonitorAreaDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/UpdateMonitorAreaData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateMonitorAreaData(ByVal dataXml As String, ByVal userId As String) As String
            ' dataXml is declared as a String, so XmlSerializer escapes its markup and sends it as
            ' character data instead of nested XML elements. userId comes second, and since both
            ' are strings, swapping them at a call site compiles but sends the values to the wrong
            ' server parameters.
            Dim results() As Object = Me.Invoke("UpdateMonitorAreaData", New Object() {dataXml, userId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginUpdateMonitorAreaData(ByVal dataXml As String, ByVal userId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Argument order here must stay dataXml then userId, matching the blocking call.
            Return Me.BeginInvoke("UpdateMonitorAreaData", New Object() {dataXml, userId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUpdateMonitorAreaData(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the update call and rethrows any server fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateMonitorAreaDataAsync(ByVal dataXml As String, ByVal userId As String)
            ' Forwards both strings with Nothing as the state object.
            Me.UpdateMonitorAreaDataAsync(dataXml, userId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateMonitorAreaDataAsync(ByVal dataXml As String, ByVal userId As String, ByVal userState As Object)
            ' Lazily creates the callback for this operation only.
            If (Me.UpdateMonitorAreaDataOperationCompleted Is Nothing) Then
                Me.UpdateMonitorAreaDataOperationCompleted = AddressOf Me.OnUpdateMonitorAreaDataOperationCompleted
            End If
            ' Sends the update in the background; the outcome is reported by
            ' UpdateMonitorAreaDataCompleted.
            Me.InvokeAsync("UpdateMonitorAreaData", New Object() {dataXml, userId}, Me.UpdateMonitorAreaDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateMonitorAreaDataOperationCompleted(ByVal arg As Object)
            ' When nothing is subscribed, the update still runs on the server, but its reply is
            ' dropped here.
            If (Not (Me.UpdateMonitorAreaDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Delivers the service's reply string along with the error or cancellation status.
                RaiseEvent UpdateMonitorAreaDataCompleted(Me, New UpdateMonitorAreaDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/DeleteMonitorArea", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function DeleteMonitorArea(ByVal monitorAreaId As String) As String
            ' Sends the monitor-area id as text; the returned string is whatever the service
            ' reports for the delete.
            Dim results() As Object = Me.Invoke("DeleteMonitorArea", New Object() {monitorAreaId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteMonitorArea(ByVal monitorAreaId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the delete without waiting; EndDeleteMonitorArea must be called to observe
            ' failures.
            Return Me.BeginInvoke("DeleteMonitorArea", New Object() {monitorAreaId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteMonitorArea(ByVal asyncResult As System.IAsyncResult) As String
            ' Any error from the delete surfaces here, not in BeginDeleteMonitorArea.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteMonitorAreaAsync(ByVal monitorAreaId As String)
            ' Delegates with no state object.
            Me.DeleteMonitorAreaAsync(monitorAreaId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteMonitorAreaAsync(ByVal monitorAreaId As String, ByVal userState As Object)
            ' Binds the delete callback on first use.
            If (Me.DeleteMonitorAreaOperationCompleted Is Nothing) Then
                Me.DeleteMonitorAreaOperationCompleted = AddressOf Me.OnDeleteMonitorAreaOperationCompleted
            End If
            ' Queues the delete request for background execution.
            Me.InvokeAsync("DeleteMonitorArea", New Object() {monitorAreaId}, Me.DeleteMonitorAreaOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteMonitorAreaOperationCompleted(ByVal arg As Object)
            ' Raises the event only when there is a handler, so an unobserved delete failure is
            ' lost.
            If (Not (Me.DeleteMonitorAreaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the delete outcome for subscribers.
                RaiseEvent DeleteMonitorAreaCompleted(Me, New DeleteMonitorAreaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetSanctionPointTotal", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSanctionPointTotal(ByVal pVendorIDs As String, ByVal pStartDate As Date) As String
            ' pVendorIDs travels as a single string whatever its contents, and pStartDate is
            ' serialized as an XML dateTime. For example, a call with one id string and a start
            ' date produces a two-item array in exactly that order.
            Dim results() As Object = Me.Invoke("GetSanctionPointTotal", New Object() {pVendorIDs, pStartDate})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetSanctionPointTotal(ByVal pVendorIDs As String, ByVal pStartDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same two-item array in the same order as the blocking call.
            Return Me.BeginInvoke("GetSanctionPointTotal", New Object() {pVendorIDs, pStartDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetSanctionPointTotal(ByVal asyncResult As System.IAsyncResult) As String
            ' Ends the call and returns the total exactly as the service formatted it, still as a
            ' string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetSanctionPointTotalAsync(ByVal pVendorIDs As String, ByVal pStartDate As Date)
            ' Forwards both values with Nothing as the state object.
            Me.GetSanctionPointTotalAsync(pVendorIDs, pStartDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetSanctionPointTotalAsync(ByVal pVendorIDs As String, ByVal pStartDate As Date, ByVal userState As Object)
            ' Lazily assigns this operation's callback.
            If (Me.GetSanctionPointTotalOperationCompleted Is Nothing) Then
                Me.GetSanctionPointTotalOperationCompleted = AddressOf Me.OnGetSanctionPointTotalOperationCompleted
            End If
            ' Date is a value type, so pStartDate is boxed into the array alongside the string.
            Me.InvokeAsync("GetSanctionPointTotal", New Object() {pVendorIDs, pStartDate}, Me.GetSanctionPointTotalOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSanctionPointTotalOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when nothing is subscribed.
            If (Not (Me.GetSanctionPointTotalCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the string total, or the error, to subscribers.
                RaiseEvent GetSanctionPointTotalCompleted(Me, New GetSanctionPointTotalCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveOnlinePriceSurveyResponses", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveOnlinePriceSurveyResponses(ByVal responses As String) As String
            ' The whole set of survey responses is carried as one string parameter and escaped as
            ' text by the serializer.
            Dim results() As Object = Me.Invoke("SaveOnlinePriceSurveyResponses", New Object() {responses})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveOnlinePriceSurveyResponses(ByVal responses As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same single-string argument as the blocking call.
            Return Me.BeginInvoke("SaveOnlinePriceSurveyResponses", New Object() {responses}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveOnlinePriceSurveyResponses(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the service's acknowledgement string, or throws the fault raised by the
            ' save.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveOnlinePriceSurveyResponsesAsync(ByVal responses As String)
            ' No-state overload.
            Me.SaveOnlinePriceSurveyResponsesAsync(responses, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveOnlinePriceSurveyResponsesAsync(ByVal responses As String, ByVal userState As Object)
            ' First call on this proxy creates the callback; later calls reuse it.
            If (Me.SaveOnlinePriceSurveyResponsesOperationCompleted Is Nothing) Then
                Me.SaveOnlinePriceSurveyResponsesOperationCompleted = AddressOf Me.OnSaveOnlinePriceSurveyResponsesOperationCompleted
            End If
            ' Sends the responses in the background.
            Me.InvokeAsync("SaveOnlinePriceSurveyResponses", New Object() {responses}, Me.SaveOnlinePriceSurveyResponsesOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveOnlinePriceSurveyResponsesOperationCompleted(ByVal arg As Object)
            ' When no handler is attached, the reply and any error are discarded.
            If (Not (Me.SaveOnlinePriceSurveyResponsesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises SaveOnlinePriceSurveyResponsesCompleted with the unwrapped results.
                RaiseEvent SaveOnlinePriceSurveyResponsesCompleted(Me, New SaveOnlinePriceSurveyResponsesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SendOnlinePriceSurvey", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendOnlinePriceSurvey(ByVal vendors As String) As String
            ' The vendors value is one string, so any grouping of several vendors must already be
            ' encoded in it by the caller.
            Dim results() As Object = Me.Invoke("SendOnlinePriceSurvey", New Object() {vendors})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSendOnlinePriceSurvey(ByVal vendors As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the send; EndSendOnlinePriceSurvey collects the reply.
            Return Me.BeginInvoke("SendOnlinePriceSurvey", New Object() {vendors}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSendOnlinePriceSurvey(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the send has finished and rethrows any error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SendOnlinePriceSurveyAsync(ByVal vendors As String)
            ' Delegates with Nothing as the state object.
            Me.SendOnlinePriceSurveyAsync(vendors, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendOnlinePriceSurveyAsync(ByVal vendors As String, ByVal userState As Object)
            ' Binds this operation's completion callback on first use.
            If (Me.SendOnlinePriceSurveyOperationCompleted Is Nothing) Then
                Me.SendOnlinePriceSurveyOperationCompleted = AddressOf Me.OnSendOnlinePriceSurveyOperationCompleted
            End If
            ' Queues the send and returns immediately.
            Me.InvokeAsync("SendOnlinePriceSurvey", New Object() {vendors}, Me.SendOnlinePriceSurveyOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendOnlinePriceSurveyOperationCompleted(ByVal arg As Object)
            ' Nothing is raised when there are no subscribers.
            If (Not (Me.SendOnlinePriceSurveyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Delivers the reply string and status to subscribers.
                RaiseEvent SendOnlinePriceSurveyCompleted(Me, New SendOnlinePriceSurveyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SendOnlineApplication", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendOnlineApplication(ByVal additionalquestions As String, ByVal vendors As String) As String
            ' additionalquestions comes first and vendors second. Both are Strings, so reversing
            ' them compiles but sends each value as the wrong parameter.
            Dim results() As Object = Me.Invoke("SendOnlineApplication", New Object() {additionalquestions, vendors})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSendOnlineApplication(ByVal additionalquestions As String, ByVal vendors As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Keeps the same two-string order as the blocking call.
            Return Me.BeginInvoke("SendOnlineApplication", New Object() {additionalquestions, vendors}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSendOnlineApplication(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the call and returns element 0 converted to String.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SendOnlineApplicationAsync(ByVal additionalquestions As String, ByVal vendors As String)
            ' Forwards both strings with no state object.
            Me.SendOnlineApplicationAsync(additionalquestions, vendors, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendOnlineApplicationAsync(ByVal additionalquestions As String, ByVal vendors As String, ByVal userState As Object)
            ' Lazily creates the callback for this operation.
            If (Me.SendOnlineApplicationOperationCompleted Is Nothing) Then
                Me.SendOnlineApplicationOperationCompleted = AddressOf Me.OnSendOnlineApplicationOperationCompleted
            End If
            ' Starts the send in the background with the caller's state object.
            Me.InvokeAsync("SendOnlineApplication", New Object() {additionalquestions, vendors}, Me.SendOnlineApplicationOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendOnlineApplicationOperationCompleted(ByVal arg As Object)
            ' Raises the event only when SendOnlineApplicationCompleted has a handler.
            If (Not (Me.SendOnlineApplicationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps results, error, cancel flag and state in
                ' SendOnlineApplicationCompletedEventArgs.
                RaiseEvent SendOnlineApplicationCompleted(Me, New SendOnlineApplicationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
    End Class
    
End Namespace
