' Turns calls to a remote vendor SOAP service into client methods on a SoapHttpClientProtocol
' proxy. The service operations cover monitor areas, sanction point totals, food instruments and
' price survey responses, and every reply comes back as a String. Most operations come in three
' forms, and all three route through the base class under the same operation name. The blocking
' form uses Invoke, the Begin/End pair uses BeginInvoke and EndInvoke, and the XxxAsync form uses
' InvokeAsync and finishes by raising an XxxCompleted event. The event form creates one completion
' callback per operation on first use, keeps it in a field and reuses it on later calls. Every
' form finds its SOAP metadata by the operation name string, so each name must match the method
' that carries the SoapDocumentMethodAttribute.
Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Namespace VendorServices
    
    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Finishes a GetAbuse call that a matching begin call started.
        ''' </summary>
        Public Function EndGetAbuse(ByVal asyncResult As System.IAsyncResult) As String
            ' If the reply has not arrived yet, EndInvoke blocks until it does. It also rethrows
            ' any SoapException or WebException the call raised, so a failure shows up here and
            ' not in the begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 of the results array is the operation's return value. CType throws
            ' InvalidCastException if the deserialized value is not a String, while a Nothing
            ' reply passes through as Nothing.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetAbuseAsync(ByVal abuseId As Integer)
            ' With a Nothing user state, the completion event carries no caller token, so handlers
            ' cannot tell overlapping GetAbuse calls apart.
            Me.GetAbuseAsync(abuseId, Nothing)
        End Sub
        
        Public Overloads Sub GetAbuseAsync(ByVal abuseId As Integer, ByVal userState As Object)
            ' The callback delegate is built only on the first event-based call and then kept in
            ' this field, so later calls reuse the same SendOrPostCallback.
            If (Me.GetAbuseOperationCompleted Is Nothing) Then
                Me.GetAbuseOperationCompleted = AddressOf Me.OnGetAbuseOperationCompleted
            End If
            ' InvokeAsync returns at once. When the call completes, the base class posts
            ' OnGetAbuseOperationCompleted through the synchronization context captured at this
            ' call, so a UI caller receives the event on its own thread. abuseId goes out as the
            ' only wrapped parameter.
            Me.InvokeAsync("GetAbuse", New Object() {abuseId}, Me.GetAbuseOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAbuseOperationCompleted(ByVal arg As Object)
            ' The event's hidden backing field is Nothing when no handler is attached. In that
            ' case the reply is dropped without building any event args.
            If (Not (Me.GetAbuseCompletedEvent) Is Nothing) Then
                ' The base class passes an InvokeCompletedEventArgs into this callback. It holds
                ' the results array, any error, the cancelled flag and the caller's userState.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Errors are not thrown on this path; they travel inside the event args. A handler
                ' must therefore check Error and Cancelled before it trusts the result.
                RaiseEvent GetAbuseCompleted(Me, New GetAbuseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetMonitorArea", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMonitorArea(ByVal monitorAreaId As String) As String
            ' Invoke finds this method by the name "GetMonitorArea" and reads its
            ' SoapDocumentMethodAttribute for the SOAP action and namespaces. monitorAreaId is
            ' sent as one element inside the wrapper. A server fault is thrown from here as a
            ' SoapException, and a transport failure as a WebException.
            Dim results() As Object = Me.Invoke("GetMonitorArea", New Object() {monitorAreaId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMonitorArea(ByVal monitorAreaId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This Begin method has no attributes of its own. Because it passes the same operation
            ' name, BeginInvoke uses GetMonitorArea's SOAP settings and
            ' CompressionSoapExtensionAttribute. The IAsyncResult it returns must later go to
            ' EndGetMonitorArea to collect the reply or its exception.
            Return Me.BeginInvoke("GetMonitorArea", New Object() {monitorAreaId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMonitorArea(ByVal asyncResult As System.IAsyncResult) As String
            ' On the Begin/End path, any AsyncCallback the caller supplied runs on a worker
            ' thread, not in the caller's synchronization context. The XxxAsync event path behaves
            ' differently.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' As with the other calls, element 0 holds the return value.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMonitorAreaAsync(ByVal monitorAreaId As String)
            ' A Nothing user state gives handlers nothing to match this request by.
            Me.GetMonitorAreaAsync(monitorAreaId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMonitorAreaAsync(ByVal monitorAreaId As String, ByVal userState As Object)
            If (Me.GetMonitorAreaOperationCompleted Is Nothing) Then
                ' Created once and reused, the same way as the GetAbuse callback.
                Me.GetMonitorAreaOperationCompleted = AddressOf Me.OnGetMonitorAreaOperationCompleted
            End If
            ' A non-Nothing userState must be unique among the calls still pending on this proxy
            ' instance. The base class rejects a duplicate with an exception instead of starting a
            ' second call.
            Me.InvokeAsync("GetMonitorArea", New Object() {monitorAreaId}, Me.GetMonitorAreaOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMonitorAreaOperationCompleted(ByVal arg As Object)
            ' Without any subscriber, the reply is never surfaced to the caller.
            If (Not (Me.GetMonitorAreaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The new args object copies the results array, error, cancellation flag and
                ' userState unchanged from invokeArgs.
                RaiseEvent GetMonitorAreaCompleted(Me, New GetMonitorAreaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetMonitorAreaData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetMonitorAreaData() As String
            ' New Object(-1) {} declares an array whose upper bound is -1, which means it has zero
            ' elements. "GetMonitorAreaData" takes no parameters, so the wrapper element is sent
            ' empty.
            Dim results() As Object = Me.Invoke("GetMonitorAreaData", New Object(-1) {})
            ' A Nothing reply becomes Nothing here. Callers must handle that case as well as an
            ' empty string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMonitorAreaData(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This uses the same empty array as the blocking call. The base class maps array
            ' positions to the method's parameters in order, so both forms must stay in step with
            ' the parameter list.
            Return Me.BeginInvoke("GetMonitorAreaData", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMonitorAreaData(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke rethrows here any failure from the call that BeginGetMonitorAreaData
            ' started.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMonitorAreaDataAsync()
            ' Delegates to the overload below with no user state.
            Me.GetMonitorAreaDataAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMonitorAreaDataAsync(ByVal userState As Object)
            If (Me.GetMonitorAreaDataOperationCompleted Is Nothing) Then
                ' The delegate is cached for every later GetMonitorAreaDataAsync call on this
                ' instance.
                Me.GetMonitorAreaDataOperationCompleted = AddressOf Me.OnGetMonitorAreaDataOperationCompleted
            End If
            ' There are no arguments, so userState is the only thing that tells overlapping
            ' GetMonitorAreaData calls apart in the completion event.
            Me.InvokeAsync("GetMonitorAreaData", New Object(-1) {}, Me.GetMonitorAreaDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMonitorAreaDataOperationCompleted(ByVal arg As Object)
            ' When no handler is attached, the callback does nothing.
            If (Not (Me.GetMonitorAreaDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The GetMonitorAreaDataCompleted handlers run in the context captured when the
                ' call started.
                RaiseEvent GetMonitorAreaDataCompleted(Me, New GetMonitorAreaDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/UpdateMonitorAreaData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function UpdateMonitorAreaData(ByVal dataXml As String, ByVal userId As String) As String
            ' dataXml travels as string content. The XmlSerializer escapes its markup (a "<"
            ' becomes "&lt;") instead of embedding it as child elements, so the service receives
            ' it as text.
            Dim results() As Object = Me.Invoke("UpdateMonitorAreaData", New Object() {dataXml, userId})
            ' The reply string comes back as the service sent it. The client does not parse it or
            ' check a status.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginUpdateMonitorAreaData(ByVal dataXml As String, ByVal userId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' dataXml must come before userId here. Both are Strings, so swapped arguments would
            ' compile and be sent without any local error.
            Return Me.BeginInvoke("UpdateMonitorAreaData", New Object() {dataXml, userId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUpdateMonitorAreaData(ByVal asyncResult As System.IAsyncResult) As String
            ' The IAsyncResult must come from BeginUpdateMonitorAreaData for this unwrapping to
            ' match the operation.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateMonitorAreaDataAsync(ByVal dataXml As String, ByVal userId As String)
            ' Passes Nothing as userState, so the event cannot tie its result to this particular
            ' update.
            Me.UpdateMonitorAreaDataAsync(dataXml, userId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateMonitorAreaDataAsync(ByVal dataXml As String, ByVal userId As String, ByVal userState As Object)
            If (Me.UpdateMonitorAreaDataOperationCompleted Is Nothing) Then
                ' One delegate is stored and shared by all UpdateMonitorAreaData event-based
                ' calls.
                Me.UpdateMonitorAreaDataOperationCompleted = AddressOf Me.OnUpdateMonitorAreaDataOperationCompleted
            End If
            ' The array order of dataXml then userId repeats the order used by the blocking and
            ' Begin forms. All three must change together if the operation's parameters change.
            Me.InvokeAsync("UpdateMonitorAreaData", New Object() {dataXml, userId}, Me.UpdateMonitorAreaDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateMonitorAreaDataOperationCompleted(ByVal arg As Object)
            ' No event args are built when nobody listens.
            If (Not (Me.UpdateMonitorAreaDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A failed update reaches handlers through the Error property, not as a thrown
                ' exception.
                RaiseEvent UpdateMonitorAreaDataCompleted(Me, New UpdateMonitorAreaDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/DeleteMonitorArea", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function DeleteMonitorArea(ByVal monitorAreaId As String) As String
            ' Only the id is sent, and the reply String is returned unchanged. The client keeps no
            ' local state about deleted areas.
            Dim results() As Object = Me.Invoke("DeleteMonitorArea", New Object() {monitorAreaId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteMonitorArea(ByVal monitorAreaId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same operation name, so the delete attributes on DeleteMonitorArea apply to
            ' this form too.
            Return Me.BeginInvoke("DeleteMonitorArea", New Object() {monitorAreaId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteMonitorArea(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 is the delete operation's reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteMonitorAreaAsync(ByVal monitorAreaId As String)
            ' Delegates to the overload below with no user state.
            Me.DeleteMonitorAreaAsync(monitorAreaId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteMonitorAreaAsync(ByVal monitorAreaId As String, ByVal userState As Object)
            If (Me.DeleteMonitorAreaOperationCompleted Is Nothing) Then
                Me.DeleteMonitorAreaOperationCompleted = AddressOf Me.OnDeleteMonitorAreaOperationCompleted
            End If
            ' Pass a distinct userState for each delete issued in parallel, so that handlers can
            ' match each result to its id.
            Me.InvokeAsync("DeleteMonitorArea", New Object() {monitorAreaId}, Me.DeleteMonitorAreaOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteMonitorAreaOperationCompleted(ByVal arg As Object)
            ' An absent handler means the delete still runs on the server, but no event reports
            ' its outcome.
            If (Not (Me.DeleteMonitorAreaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler receives the original userState and uses it to identify which delete
                ' finished.
                RaiseEvent DeleteMonitorAreaCompleted(Me, New DeleteMonitorAreaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetSanctionPointTotal", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSanctionPointTotal(ByVal pVendorIDs As String, ByVal pStartDate As Date) As String
            ' pStartDate is a Date value type, so it cannot be Nothing, and XmlSerializer writes
            ' it as an xs:dateTime including the time of day. pVendorIDs travels as a single
            ' string whatever its contents.
            Dim results() As Object = Me.Invoke("GetSanctionPointTotal", New Object() {pVendorIDs, pStartDate})
            ' The total arrives as a String. Any numeric conversion is left to the caller.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetSanctionPointTotal(ByVal pVendorIDs As String, ByVal pStartDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The string and the boxed Date go into the array in parameter order.
            Return Me.BeginInvoke("GetSanctionPointTotal", New Object() {pVendorIDs, pStartDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetSanctionPointTotal(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' EndInvoke throws here if the call that BeginGetSanctionPointTotal started failed.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetSanctionPointTotalAsync(ByVal pVendorIDs As String, ByVal pStartDate As Date)
            ' Delegates to the overload below with no user state.
            Me.GetSanctionPointTotalAsync(pVendorIDs, pStartDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetSanctionPointTotalAsync(ByVal pVendorIDs As String, ByVal pStartDate As Date, ByVal userState As Object)
            If (Me.GetSanctionPointTotalOperationCompleted Is Nothing) Then
                ' The delegate is created lazily and kept for reuse.
                Me.GetSanctionPointTotalOperationCompleted = AddressOf Me.OnGetSanctionPointTotalOperationCompleted
            End If
            ' Both arguments are bound into the request array when this call is made.
            Me.InvokeAsync("GetSanctionPointTotal", New Object() {pVendorIDs, pStartDate}, Me.GetSanctionPointTotalOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSanctionPointTotalOperationCompleted(ByVal arg As Object)
            ' No subscriber means no event args are built.
            If (Not (Me.GetSanctionPointTotalCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers must check Error before they trust the returned total.
                RaiseEvent GetSanctionPointTotalCompleted(Me, New GetSanctionPointTotalCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveMonitorAreas", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveMonitorAreas(ByVal xMAs As String) As String
            ' xMAs is sent as one string element. Like dataXml in UpdateMonitorAreaData, any
            ' markup in it is escaped as text.
            Dim results() As Object = Me.Invoke("SaveMonitorAreas", New Object() {xMAs})
            ' Returns the service's reply for the save.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveMonitorAreas(ByVal xMAs As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form shares SaveMonitorAreas's SOAP settings because it invokes under the
            ' same operation name.
            Return Me.BeginInvoke("SaveMonitorAreas", New Object() {xMAs}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveMonitorAreas(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 is the save reply, or the call's exception is rethrown.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveMonitorAreasAsync(ByVal xMAs As String)
            ' Delegates to the overload below with no user state.
            Me.SaveMonitorAreasAsync(xMAs, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveMonitorAreasAsync(ByVal xMAs As String, ByVal userState As Object)
            If (Me.SaveMonitorAreasOperationCompleted Is Nothing) Then
                ' The callback is created once and reused for every SaveMonitorAreasAsync call.
                Me.SaveMonitorAreasOperationCompleted = AddressOf Me.OnSaveMonitorAreasOperationCompleted
            End If
            ' Returns immediately. The save outcome arrives only through
            ' SaveMonitorAreasCompleted.
            Me.InvokeAsync("SaveMonitorAreas", New Object() {xMAs}, Me.SaveMonitorAreasOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveMonitorAreasOperationCompleted(ByVal arg As Object)
            ' If no handler is attached, the reply is dropped.
            If (Not (Me.SaveMonitorAreasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' userState is carried through so that callers can match the event to their save
                ' request.
                RaiseEvent SaveMonitorAreasCompleted(Me, New SaveMonitorAreasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetFoodInstrumentByID", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetFoodInstrumentByID(ByVal FoodInstrumentID As String) As String
            ' FoodInstrumentID is a String even though it names an id. Any value, including an
            ' empty one, is sent without local validation.
            Dim results() As Object = Me.Invoke("GetFoodInstrumentByID", New Object() {FoodInstrumentID})
            ' Returns the lookup reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFoodInstrumentByID(ByVal FoodInstrumentID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The id goes out in the same single-element array shape as the blocking call.
            Return Me.BeginInvoke("GetFoodInstrumentByID", New Object() {FoodInstrumentID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFoodInstrumentByID(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 is the food instrument reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFoodInstrumentByIDAsync(ByVal FoodInstrumentID As String)
            ' Delegates to the overload below with no user state.
            Me.GetFoodInstrumentByIDAsync(FoodInstrumentID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFoodInstrumentByIDAsync(ByVal FoodInstrumentID As String, ByVal userState As Object)
            If (Me.GetFoodInstrumentByIDOperationCompleted Is Nothing) Then
                ' The delegate is cached the first time this operation runs asynchronously.
                Me.GetFoodInstrumentByIDOperationCompleted = AddressOf Me.OnGetFoodInstrumentByIDOperationCompleted
            End If
            ' Pass distinct userState values when several lookups are in flight at once.
            Me.InvokeAsync("GetFoodInstrumentByID", New Object() {FoodInstrumentID}, Me.GetFoodInstrumentByIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFoodInstrumentByIDOperationCompleted(ByVal arg As Object)
            ' The event is raised only when at least one handler is attached.
            If (Not (Me.GetFoodInstrumentByIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler gets error, cancellation and userState alongside the results.
                RaiseEvent GetFoodInstrumentByIDCompleted(Me, New GetFoodInstrumentByIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetFoodInstrument", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFoodInstrument(ByVal SerialNo As String) As String
            ' Looks a food instrument up by SerialNo alone, as its own SOAP operation with its own
            ' action, separate from the ID and ForType lookups.
            Dim results() As Object = Me.Invoke("GetFoodInstrument", New Object() {SerialNo})
            ' Returns the lookup reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFoodInstrument(ByVal SerialNo As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same operation name, so the attributes on GetFoodInstrument apply to this
            ' form too.
            Return Me.BeginInvoke("GetFoodInstrument", New Object() {SerialNo}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFoodInstrument(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Unwraps element 0 from the finished call.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFoodInstrumentAsync(ByVal SerialNo As String)
            ' Delegates to the overload below with no user state.
            Me.GetFoodInstrumentAsync(SerialNo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFoodInstrumentAsync(ByVal SerialNo As String, ByVal userState As Object)
            If (Me.GetFoodInstrumentOperationCompleted Is Nothing) Then
                ' Lazily created and reused.
                Me.GetFoodInstrumentOperationCompleted = AddressOf Me.OnGetFoodInstrumentOperationCompleted
            End If
            ' Returns immediately; the result arrives through GetFoodInstrumentCompleted.
            Me.InvokeAsync("GetFoodInstrument", New Object() {SerialNo}, Me.GetFoodInstrumentOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFoodInstrumentOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the reply is dropped.
            If (Not (Me.GetFoodInstrumentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler must check Error before it reads the result.
                RaiseEvent GetFoodInstrumentCompleted(Me, New GetFoodInstrumentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetFoodInstrumentForType", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetFoodInstrumentForType(ByVal SerialNo As String, ByVal deliverySystemType As String, ByVal programCode As String) As String
            ' Sends three strings in the order SerialNo, deliverySystemType, programCode. All
            ' three are String, so swapped arguments at a call site compile silently.
            Dim results() As Object = Me.Invoke("GetFoodInstrumentForType", New Object() {SerialNo, deliverySystemType, programCode})
            ' Element 0 is the reply for this three-argument lookup.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFoodInstrumentForType(ByVal SerialNo As String, ByVal deliverySystemType As String, ByVal programCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form builds its own array, which must keep the same three-value order as
            ' the blocking form.
            Return Me.BeginInvoke("GetFoodInstrumentForType", New Object() {SerialNo, deliverySystemType, programCode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFoodInstrumentForType(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Unwraps the reply or rethrows the call's exception.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFoodInstrumentForTypeAsync(ByVal SerialNo As String, ByVal deliverySystemType As String, ByVal programCode As String)
            ' Delegates to the overload below with no user state.
            Me.GetFoodInstrumentForTypeAsync(SerialNo, deliverySystemType, programCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFoodInstrumentForTypeAsync(ByVal SerialNo As String, ByVal deliverySystemType As String, ByVal programCode As String, ByVal userState As Object)
            If (Me.GetFoodInstrumentForTypeOperationCompleted Is Nothing) Then
                ' Lazily created and reused for every GetFoodInstrumentForTypeAsync call.
                Me.GetFoodInstrumentForTypeOperationCompleted = AddressOf Me.OnGetFoodInstrumentForTypeOperationCompleted
            End If
            ' The event form builds its own array as well, in the same order as the other two
            ' forms.
            Me.InvokeAsync("GetFoodInstrumentForType", New Object() {SerialNo, deliverySystemType, programCode}, Me.GetFoodInstrumentForTypeOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFoodInstrumentForTypeOperationCompleted(ByVal arg As Object)
            ' No event args are built when nobody listens.
            If (Not (Me.GetFoodInstrumentForTypeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results array is handed to the args object unchanged.
                RaiseEvent GetFoodInstrumentForTypeCompleted(Me, New GetFoodInstrumentForTypeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetFoodInstrumentSet", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetFoodInstrumentSet(ByVal FoodInstrumentSetID As Integer) As String
            ' FoodInstrumentSetID is an Integer, so it cannot be Nothing. Zero or a negative id is
            ' sent as given and serialized as an xs:int.
            Dim results() As Object = Me.Invoke("GetFoodInstrumentSet", New Object() {FoodInstrumentSetID})
            ' Returns the set reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFoodInstrumentSet(ByVal FoodInstrumentSetID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Keeps the same single Integer parameter as the blocking form.
            Return Me.BeginInvoke("GetFoodInstrumentSet", New Object() {FoodInstrumentSetID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFoodInstrumentSet(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 of the finished call is returned.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFoodInstrumentSetAsync(ByVal FoodInstrumentSetID As Integer)
            ' Delegates to the overload below with no user state.
            Me.GetFoodInstrumentSetAsync(FoodInstrumentSetID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFoodInstrumentSetAsync(ByVal FoodInstrumentSetID As Integer, ByVal userState As Object)
            If (Me.GetFoodInstrumentSetOperationCompleted Is Nothing) Then
                ' The delegate is cached on first use.
                Me.GetFoodInstrumentSetOperationCompleted = AddressOf Me.OnGetFoodInstrumentSetOperationCompleted
            End If
            ' Returns immediately; the set arrives through GetFoodInstrumentSetCompleted.
            Me.InvokeAsync("GetFoodInstrumentSet", New Object() {FoodInstrumentSetID}, Me.GetFoodInstrumentSetOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFoodInstrumentSetOperationCompleted(ByVal arg As Object)
            ' The event fires only if at least one handler is subscribed.
            If (Not (Me.GetFoodInstrumentSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The caller's userState comes back unchanged with the results.
                RaiseEvent GetFoodInstrumentSetCompleted(Me, New GetFoodInstrumentSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveOnlinePriceSurveyResponses", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveOnlinePriceSurveyResponses(ByVal responses As String) As String
            ' Blocks the calling thread until the service replies or throws. responses is sent as
            ' a single escaped string element.
            Dim results() As Object = Me.Invoke("SaveOnlinePriceSurveyResponses", New Object() {responses})
            ' As with every other operation here, the reply string is unwrapped from element 0.
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
