' Calls a set of remote SOAP operations covering monitoring visits with their events and
' follow-ups, corporate parents, wholesalers, probations, food basket items and peer price
' recalculation, and every operation returns a String. Most operations can be called three ways
' through the SoapHttpClientProtocol base: a blocking call through Invoke, a Begin/End pair
' through BeginInvoke and EndInvoke, and an event-based ...Async call through InvokeAsync. Each
' call packs its arguments into an Object array in parameter order and names the operation with a
' string. That string must equal the proxy method's own name, because the base class looks up that
' method's SOAP attributes by name. An event-based call creates its completion delegate field on
' first use, and the call ends in a private On...OperationCompleted handler that rewraps the base
' class's InvokeCompletedEventArgs and raises the matching ...Completed event.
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
        
        ''' <summary>
        ''' The first argument is sent as the SOAPAction header and must match what the server
        ''' expects. Literal use with Wrapped style puts the request in one element named after the
        ''' operation, in RequestNamespace, with one child element per VB parameter. Renaming
        ''' monitoringVisitId therefore changes the wire format.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetMonitoringVisit", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetMonitoringVisit(ByVal monitoringVisitId As Integer) As String
            ' Invoke blocks the calling thread until the response arrives or the request times
            ' out. A SOAP fault from the server surfaces here as a SoapException.
            Dim results() As Object = Me.Invoke("GetMonitoringVisit", New Object() {monitoringVisitId})
            ' Index 0 of the result array holds the operation's return value, and there are no out
            ' parameters after it. If the response had no return element, the value is Nothing,
            ' and CType passes that on as a Nothing string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends the same request as GetMonitoringVisit without blocking. callback runs when the
        ''' exchange finishes, and asyncState comes back as the AsyncState of the returned
        ''' IAsyncResult.
        ''' </summary>
        Public Function BeginGetMonitoringVisit(ByVal monitoringVisitId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetMonitoringVisit", New Object() {monitoringVisitId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Call this with the IAsyncResult from BeginGetMonitoringVisit, whether in the callback or
        ''' later.
        ''' </summary>
        Public Function EndGetMonitoringVisit(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the request is still running. It also rethrows any error from the
            ' exchange, so failures of a Begin call appear here rather than at BeginInvoke.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so the call cannot later be told apart by its state object,
        ''' for example when calling CancelAsync.
        ''' </summary>
        Public Overloads Sub GetMonitoringVisitAsync(ByVal monitoringVisitId As Integer)
            Me.GetMonitoringVisitAsync(monitoringVisitId, Nothing)
        End Sub
        
        Public Overloads Sub GetMonitoringVisitAsync(ByVal monitoringVisitId As Integer, ByVal userState As Object)
            ' The delegate is built once per proxy instance and reused by every later
            ' GetMonitoringVisitAsync call. It always points to the same private handler.
            If (Me.GetMonitoringVisitOperationCompleted Is Nothing) Then
                Me.GetMonitoringVisitOperationCompleted = AddressOf Me.OnGetMonitoringVisitOperationCompleted
            End If
            ' InvokeAsync returns at once. The delegate is later posted to the synchronization
            ' context that was current when this call was made, such as the UI thread of a forms
            ' application. userState is returned in the completed event and is the key that
            ' CancelAsync takes.
            Me.InvokeAsync("GetMonitoringVisit", New Object() {monitoringVisitId}, Me.GetMonitoringVisitOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMonitoringVisitOperationCompleted(ByVal arg As Object)
            ' GetMonitoringVisitCompletedEvent is the backing field VB creates for the
            ' GetMonitoringVisitCompleted event. When no handler is attached, the outcome is
            ' dropped silently, and that includes errors.
            If (Not (Me.GetMonitoringVisitCompletedEvent) Is Nothing) Then
                ' arg is the object InvokeAsync hands to the completion delegate. The cast relies
                ' on the handler being reached only through that path.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied over unchanged, so a handler
                ' has to inspect Error and Cancelled itself.
                RaiseEvent GetMonitoringVisitCompleted(Me, New GetMonitoringVisitCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The wire parameters are startDate, description, eventType and monitoringVisit, named
        ''' exactly as the VB parameters. The Date value is serialized as an XML dateTime.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveMonitoringVisitEvent", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function SaveMonitoringVisitEvent(ByVal startDate As Date, ByVal description As String, ByVal eventType As String, ByVal monitoringVisit As String) As String
            ' The order of the array must match the declared parameter order, because the base
            ' class pairs the values with the method's parameters by position.
            Dim results() As Object = Me.Invoke("SaveMonitoringVisitEvent", New Object() {startDate, description, eventType, monitoringVisit})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' This is the non-blocking form of SaveMonitoringVisitEvent. The four data arguments are
        ''' followed by the standard callback and state pair.
        ''' </summary>
        Public Function BeginSaveMonitoringVisitEvent(ByVal startDate As Date, ByVal description As String, ByVal eventType As String, ByVal monitoringVisit As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveMonitoringVisitEvent", New Object() {startDate, description, eventType, monitoringVisit}, callback, asyncState)
        End Function
        
        Public Function EndSaveMonitoringVisitEvent(ByVal asyncResult As System.IAsyncResult) As String
            ' Any exception raised during the asynchronous save is thrown from this point.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards to the full overload with a Nothing state object.
        ''' </summary>
        Public Overloads Sub SaveMonitoringVisitEventAsync(ByVal startDate As Date, ByVal description As String, ByVal eventType As String, ByVal monitoringVisit As String)
            Me.SaveMonitoringVisitEventAsync(startDate, description, eventType, monitoringVisit, Nothing)
        End Sub
        
        Public Overloads Sub SaveMonitoringVisitEventAsync(ByVal startDate As Date, ByVal description As String, ByVal eventType As String, ByVal monitoringVisit As String, ByVal userState As Object)
            ' The delegate field is created lazily, and only the first call on an instance pays
            ' the cost of AddressOf.
            If (Me.SaveMonitoringVisitEventOperationCompleted Is Nothing) Then
                Me.SaveMonitoringVisitEventOperationCompleted = AddressOf Me.OnSaveMonitoringVisitEventOperationCompleted
            End If
            ' The same four values, in the same order as the blocking call, are sent on a
            ' background request. The result arrives only through the
            ' SaveMonitoringVisitEventCompleted event.
            Me.InvokeAsync("SaveMonitoringVisitEvent", New Object() {startDate, description, eventType, monitoringVisit}, Me.SaveMonitoringVisitEventOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveMonitoringVisitEventOperationCompleted(ByVal arg As Object)
            ' With no subscriber to SaveMonitoringVisitEventCompleted, the save still runs on the
            ' server, but its returned string is never seen.
            If (Not (Me.SaveMonitoringVisitEventCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The completed event is raised on the context captured by InvokeAsync, so a
                ' handler can update UI state without marshalling.
                RaiseEvent SaveMonitoringVisitEventCompleted(Me, New SaveMonitoringVisitEventCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The order in which the two attributes are listed makes no difference to how they apply
        ''' to the method.
        ''' </summary>
        <CompressionSoapExtensionAttribute()>  _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveMonitoringVisitFollowup", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveMonitoringVisitFollowup(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal eventId As Integer, ByVal followupIds As String, ByVal monitoringVisit As String) As String
            ' The six values go over the wire in this order: startDate, parentId, isEvent,
            ' eventId, followupIds and monitoringVisit. The Boolean becomes an XML boolean, and
            ' the two Integer values become XML ints.
            Dim results() As Object = Me.Invoke("SaveMonitoringVisitFollowup", New Object() {startDate, parentId, isEvent, eventId, followupIds, monitoringVisit})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begins the follow-up save with the same six arguments and returns immediately.
        ''' </summary>
        Public Function BeginSaveMonitoringVisitFollowup(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal eventId As Integer, ByVal followupIds As String, ByVal monitoringVisit As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveMonitoringVisitFollowup", New Object() {startDate, parentId, isEvent, eventId, followupIds, monitoringVisit}, callback, asyncState)
        End Function
        
        Public Function EndSaveMonitoringVisitFollowup(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the follow-up save completes and rethrows any exception raised while it
            ' ran.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' This overload adds no state object, so every call made through it shares Nothing as its
        ''' userState.
        ''' </summary>
        Public Overloads Sub SaveMonitoringVisitFollowupAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal eventId As Integer, ByVal followupIds As String, ByVal monitoringVisit As String)
            Me.SaveMonitoringVisitFollowupAsync(startDate, parentId, isEvent, eventId, followupIds, monitoringVisit, Nothing)
        End Sub
        
        Public Overloads Sub SaveMonitoringVisitFollowupAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal eventId As Integer, ByVal followupIds As String, ByVal monitoringVisit As String, ByVal userState As Object)
            ' The first call on this instance wires the delegate to
            ' OnSaveMonitoringVisitFollowupOperationCompleted, and later calls reuse it.
            If (Me.SaveMonitoringVisitFollowupOperationCompleted Is Nothing) Then
                Me.SaveMonitoringVisitFollowupOperationCompleted = AddressOf Me.OnSaveMonitoringVisitFollowupOperationCompleted
            End If
            ' The argument array matches the blocking call exactly. Keep the two in step when
            ' adding or reordering parameters.
            Me.InvokeAsync("SaveMonitoringVisitFollowup", New Object() {startDate, parentId, isEvent, eventId, followupIds, monitoringVisit}, Me.SaveMonitoringVisitFollowupOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveMonitoringVisitFollowupOperationCompleted(ByVal arg As Object)
            ' The handler checks for subscribers first, so no event-args object is built when
            ' nothing is listening.
            If (Not (Me.SaveMonitoringVisitFollowupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The operation-specific args class receives the raw results array, and index 0 of
                ' it holds the returned string.
                RaiseEvent SaveMonitoringVisitFollowupCompleted(Me, New SaveMonitoringVisitFollowupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The parameter name CorporateparentId, with its exact casing, becomes the XML element
        ''' name. XML is case-sensitive, so changing the casing changes the request the server
        ''' receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetCorporateParent", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetCorporateParent(ByVal CorporateparentId As Integer) As String
            ' Blocks the caller for the duration of the round trip to GetCorporateParent.
            Dim results() As Object = Me.Invoke("GetCorporateParent", New Object() {CorporateparentId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The non-blocking start. It must be paired with EndGetCorporateParent to obtain the
        ''' string and to observe failures.
        ''' </summary>
        Public Function BeginGetCorporateParent(ByVal CorporateparentId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCorporateParent", New Object() {CorporateparentId}, callback, asyncState)
        End Function
        
        Public Function EndGetCorporateParent(ByVal asyncResult As System.IAsyncResult) As String
            ' The result array comes from the finished exchange, and only its first element is
            ' used.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the lookup with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetCorporateParentAsync(ByVal CorporateparentId As Integer)
            Me.GetCorporateParentAsync(CorporateparentId, Nothing)
        End Sub
        
        Public Overloads Sub GetCorporateParentAsync(ByVal CorporateparentId As Integer, ByVal userState As Object)
            ' The completion delegate is created on first use and stays attached to this proxy
            ' instance.
            If (Me.GetCorporateParentOperationCompleted Is Nothing) Then
                Me.GetCorporateParentOperationCompleted = AddressOf Me.OnGetCorporateParentOperationCompleted
            End If
            ' Control returns to the caller right away, and the response arrives through
            ' GetCorporateParentCompleted.
            Me.InvokeAsync("GetCorporateParent", New Object() {CorporateparentId}, Me.GetCorporateParentOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCorporateParentOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the response and any error from the lookup are discarded.
            If (Not (Me.GetCorporateParentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event fires with this proxy as sender, so a shared handler can tell which
                ' proxy finished.
                RaiseEvent GetCorporateParentCompleted(Me, New GetCorporateParentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The string is split across two source lines only for length. Concatenating the empty
        ''' string adds nothing, so the action is the namespace URI followed by
        ''' GetCorporateParentsByHeadquartersID.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetCorporateParentsByHeadquartersID" &  _
            "", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetCorporateParentsByHeadquartersID(ByVal headquartersId As String) As String
            ' headquartersId is sent as a string, not an integer, which differs from the other ID
            ' lookups here.
            Dim results() As Object = Me.Invoke("GetCorporateParentsByHeadquartersID", New Object() {headquartersId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begins the headquarters lookup without blocking.
        ''' </summary>
        Public Function BeginGetCorporateParentsByHeadquartersID(ByVal headquartersId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCorporateParentsByHeadquartersID", New Object() {headquartersId}, callback, asyncState)
        End Function
        
        Public Function EndGetCorporateParentsByHeadquartersID(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the lookup started by BeginGetCorporateParentsByHeadquartersID and
            ' rethrows its error, if there was one.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Delegates to the overload that takes a userState, passing Nothing.
        ''' </summary>
        Public Overloads Sub GetCorporateParentsByHeadquartersIDAsync(ByVal headquartersId As String)
            Me.GetCorporateParentsByHeadquartersIDAsync(headquartersId, Nothing)
        End Sub
        
        Public Overloads Sub GetCorporateParentsByHeadquartersIDAsync(ByVal headquartersId As String, ByVal userState As Object)
            ' The delegate is created once and then reused for every headquarters lookup made
            ' through this instance.
            If (Me.GetCorporateParentsByHeadquartersIDOperationCompleted Is Nothing) Then
                Me.GetCorporateParentsByHeadquartersIDOperationCompleted = AddressOf Me.OnGetCorporateParentsByHeadquartersIDOperationCompleted
            End If
            ' The operation name here must match the blocking method's name exactly, because the
            ' base class uses it to find the SOAP metadata.
            Me.InvokeAsync("GetCorporateParentsByHeadquartersID", New Object() {headquartersId}, Me.GetCorporateParentsByHeadquartersIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCorporateParentsByHeadquartersIDOperationCompleted(ByVal arg As Object)
            ' A missing subscriber means the lookup's outcome is not reported anywhere.
            If (Not (Me.GetCorporateParentsByHeadquartersIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The four completion values pass straight through to
                ' GetCorporateParentsByHeadquartersIDCompletedEventArgs.
                RaiseEvent GetCorporateParentsByHeadquartersIDCompleted(Me, New GetCorporateParentsByHeadquartersIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' As with CorporateparentId, the capitalised parameter name WholesalerId is the element
        ''' name sent to the server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetWholesaler", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetWholesaler(ByVal WholesalerId As Integer) As String
            ' Blocking call whose single Integer argument is wrapped in a one-element array.
            Dim results() As Object = Me.Invoke("GetWholesaler", New Object() {WholesalerId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts GetWholesaler in the background and carries asyncState through to the
        ''' IAsyncResult.
        ''' </summary>
        Public Function BeginGetWholesaler(ByVal WholesalerId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetWholesaler", New Object() {WholesalerId}, callback, asyncState)
        End Function
        
        Public Function EndGetWholesaler(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the wholesaler request and surfaces any failure from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Convenience overload without a state object.
        ''' </summary>
        Public Overloads Sub GetWholesalerAsync(ByVal WholesalerId As Integer)
            Me.GetWholesalerAsync(WholesalerId, Nothing)
        End Sub
        
        Public Overloads Sub GetWholesalerAsync(ByVal WholesalerId As Integer, ByVal userState As Object)
            ' The delegate is created on the first asynchronous wholesaler call only.
            If (Me.GetWholesalerOperationCompleted Is Nothing) Then
                Me.GetWholesalerOperationCompleted = AddressOf Me.OnGetWholesalerOperationCompleted
            End If
            ' The result reaches the caller solely through the GetWholesalerCompleted event.
            Me.InvokeAsync("GetWholesaler", New Object() {WholesalerId}, Me.GetWholesalerOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetWholesalerOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the call completes quietly.
            If (Not (Me.GetWholesalerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds GetWholesalerCompletedEventArgs from the base class's completion data and
                ' raises the event on the captured context.
                RaiseEvent GetWholesalerCompleted(Me, New GetWholesalerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The attributes are listed with CompressionSoapExtensionAttribute first, which has the
        ''' same effect as the reverse order used on other methods.
        ''' </summary>
        <CompressionSoapExtensionAttribute()>  _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetLatestMonitoringVisit", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLatestMonitoringVisit(ByVal vendorId As String) As String
            ' vendorId is passed as a string, and the server operation decides which visit counts
            ' as the latest.
            Dim results() As Object = Me.Invoke("GetLatestMonitoringVisit", New Object() {vendorId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begins the latest-visit request without blocking.
        ''' </summary>
        Public Function BeginGetLatestMonitoringVisit(ByVal vendorId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetLatestMonitoringVisit", New Object() {vendorId}, callback, asyncState)
        End Function
        
        Public Function EndGetLatestMonitoringVisit(ByVal asyncResult As System.IAsyncResult) As String
            ' Finishes the request and returns the first element of the results, or rethrows its
            ' error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the request with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetLatestMonitoringVisitAsync(ByVal vendorId As String)
            Me.GetLatestMonitoringVisitAsync(vendorId, Nothing)
        End Sub
        
        Public Overloads Sub GetLatestMonitoringVisitAsync(ByVal vendorId As String, ByVal userState As Object)
            ' The delegate field is created lazily and shared by all later calls on this instance.
            If (Me.GetLatestMonitoringVisitOperationCompleted Is Nothing) Then
                Me.GetLatestMonitoringVisitOperationCompleted = AddressOf Me.OnGetLatestMonitoringVisitOperationCompleted
            End If
            ' The same single-element argument array as the blocking call, sent on a background
            ' request.
            Me.InvokeAsync("GetLatestMonitoringVisit", New Object() {vendorId}, Me.GetLatestMonitoringVisitOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetLatestMonitoringVisitOperationCompleted(ByVal arg As Object)
            ' The outcome is raised only if GetLatestMonitoringVisitCompleted has at least one
            ' handler.
            If (Not (Me.GetLatestMonitoringVisitCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled from the base class reach the handler unchanged.
                RaiseEvent GetLatestMonitoringVisitCompleted(Me, New GetLatestMonitoringVisitCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Uses the same namespace and binding style as the other operations. Only the action name
        ''' GetProbation differs.
        ''' </summary>
        <CompressionSoapExtensionAttribute()>  _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetProbation", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetProbation(ByVal probationId As Integer) As String
            ' Blocks until the probation record string is returned.
            Dim results() As Object = Me.Invoke("GetProbation", New Object() {probationId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Non-blocking start of GetProbation.
        ''' </summary>
        Public Function BeginGetProbation(ByVal probationId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetProbation", New Object() {probationId}, callback, asyncState)
        End Function
        
        Public Function EndGetProbation(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke ties this result to the matching BeginGetProbation through asyncResult.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing state object.
        ''' </summary>
        Public Overloads Sub GetProbationAsync(ByVal probationId As Integer)
            Me.GetProbationAsync(probationId, Nothing)
        End Sub
        
        Public Overloads Sub GetProbationAsync(ByVal probationId As Integer, ByVal userState As Object)
            ' The first call creates the delegate, and later calls find it already set.
            If (Me.GetProbationOperationCompleted Is Nothing) Then
                Me.GetProbationOperationCompleted = AddressOf Me.OnGetProbationOperationCompleted
            End If
            ' Returns at once, and the response arrives through the GetProbationCompleted event.
            Me.InvokeAsync("GetProbation", New Object() {probationId}, Me.GetProbationOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetProbationOperationCompleted(ByVal arg As Object)
            ' With no subscribers, the probation result is dropped.
            If (Not (Me.GetProbationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes along the raw results, where index 0 holds the returned string.
                RaiseEvent GetProbationCompleted(Me, New GetProbationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The wire parameters are startDate, parentId, isParentEvent and probation, in that order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveProbation", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function SaveProbation(ByVal startDate As Date, ByVal parentId As Integer, ByVal isParentEvent As Boolean, ByVal probation As String) As String
            ' The positional order must match the declared parameters, or the server receives the
            ' values under the wrong elements.
            Dim results() As Object = Me.Invoke("SaveProbation", New Object() {startDate, parentId, isParentEvent, probation})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begins SaveProbation with the four data values plus the callback and state.
        ''' </summary>
        Public Function BeginSaveProbation(ByVal startDate As Date, ByVal parentId As Integer, ByVal isParentEvent As Boolean, ByVal probation As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveProbation", New Object() {startDate, parentId, isParentEvent, probation}, callback, asyncState)
        End Function
        
        Public Function EndSaveProbation(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any failure of the asynchronous save at this point.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Overload without a userState.
        ''' </summary>
        Public Overloads Sub SaveProbationAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isParentEvent As Boolean, ByVal probation As String)
            Me.SaveProbationAsync(startDate, parentId, isParentEvent, probation, Nothing)
        End Sub
        
        Public Overloads Sub SaveProbationAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isParentEvent As Boolean, ByVal probation As String, ByVal userState As Object)
            ' The completion delegate is created lazily, once per instance.
            If (Me.SaveProbationOperationCompleted Is Nothing) Then
                Me.SaveProbationOperationCompleted = AddressOf Me.OnSaveProbationOperationCompleted
            End If
            ' The argument array matches the blocking SaveProbation exactly.
            Me.InvokeAsync("SaveProbation", New Object() {startDate, parentId, isParentEvent, probation}, Me.SaveProbationOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveProbationOperationCompleted(ByVal arg As Object)
            ' Without a handler for SaveProbationCompleted, the save's outcome goes unreported.
            If (Not (Me.SaveProbationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises SaveProbationCompleted with this proxy as sender.
                RaiseEvent SaveProbationCompleted(Me, New SaveProbationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' peerGroupId is the only parameter and is sent as an XML int named peerGroupId.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetFoodBasketItems", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetFoodBasketItems(ByVal peerGroupId As Integer) As String
            ' Blocking fetch that returns the server's string unchanged.
            Dim results() As Object = Me.Invoke("GetFoodBasketItems", New Object() {peerGroupId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts GetFoodBasketItems without blocking.
        ''' </summary>
        Public Function BeginGetFoodBasketItems(ByVal peerGroupId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFoodBasketItems", New Object() {peerGroupId}, callback, asyncState)
        End Function
        
        Public Function EndGetFoodBasketItems(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the result and rethrows any error from the fetch.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Calls the full overload with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetFoodBasketItemsAsync(ByVal peerGroupId As Integer)
            Me.GetFoodBasketItemsAsync(peerGroupId, Nothing)
        End Sub
        
        Public Overloads Sub GetFoodBasketItemsAsync(ByVal peerGroupId As Integer, ByVal userState As Object)
            ' The delegate is built on first use and reused by later calls on this instance.
            If (Me.GetFoodBasketItemsOperationCompleted Is Nothing) Then
                Me.GetFoodBasketItemsOperationCompleted = AddressOf Me.OnGetFoodBasketItemsOperationCompleted
            End If
            ' The food basket result is delivered only through the GetFoodBasketItemsCompleted
            ' event.
            Me.InvokeAsync("GetFoodBasketItems", New Object() {peerGroupId}, Me.GetFoodBasketItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFoodBasketItemsOperationCompleted(ByVal arg As Object)
            ' The handler skips building event arguments when nothing is subscribed.
            If (Not (Me.GetFoodBasketItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the base class's completion data in the operation-specific event argument
                ' type.
                RaiseEvent GetFoodBasketItemsCompleted(Me, New GetFoodBasketItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Carries the same SOAP binding attributes as the other operations, listed in reverse
        ''' order.
        ''' </summary>
        <CompressionSoapExtensionAttribute()>  _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/RecalculatePeerPrice", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RecalculatePeerPrice(ByVal overridePercent As Integer, ByVal peerGroupCode As String) As String
            ' Sends overridePercent as an XML int, followed by peerGroupCode as a string, in that
            ' order.
            Dim results() As Object = Me.Invoke("RecalculatePeerPrice", New Object() {overridePercent, peerGroupCode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begins RecalculatePeerPrice in the background. The returned IAsyncResult is what a later
        ''' EndInvoke call needs in order to read the string result.
        ''' </summary>
        Public Function BeginRecalculatePeerPrice(ByVal overridePercent As Integer, ByVal peerGroupCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The operation name and the argument order mirror the blocking RecalculatePeerPrice
            ' call.
            Return Me.BeginInvoke("RecalculatePeerPrice", New Object() {overridePercent, peerGroupCode}, callback, asyncState)
        End Function
        
    End Class
    
End Namespace
