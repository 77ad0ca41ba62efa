' Wraps operations of a SOAP vendor web service as client methods, each of which sends its
' arguments and hands back the one string the service replies with. Each operation has three call
' styles that share one operation name: a blocking call through Invoke, a Begin/End pair split
' around an IAsyncResult, and an event-based overload pair through InvokeAsync whose private
' completion handler raises a typed Completed event. The SOAP attributes sit only on the blocking
' method, and the base class finds them by the operation name string. So all three styles of an
' operation use the same action, namespaces and extension. Completion delegates are created on
' first use and kept in fields, so later calls reuse them.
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
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetMonitoringVisit", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetMonitoringVisit(ByVal monitoringVisitId As Integer) As String
            ' Invoke serializes this array by position against the attributed method's parameters,
            ' blocks until the reply arrives, and throws on a SOAP fault or transport error. For
            ' GetMonitoringVisit(42) the array sent is {42}, and the reply array has one item,
            ' which is the returned string at index 0.
            Dim results() As Object = Me.Invoke("GetMonitoringVisit", New Object() {monitoringVisitId})
            ' The cast gives Nothing when the reply element carries no value, so callers should
            ' allow a null string as well as text.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMonitoringVisit(ByVal monitoringVisitId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The name string must equal the attributed method's name, because BeginInvoke looks
            ' up the SOAP metadata by it; the IAsyncResult it returns must later be passed to
            ' EndGetMonitoringVisit.
            Return Me.BeginInvoke("GetMonitoringVisit", New Object() {monitoringVisitId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMonitoringVisit(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call is still running and rethrows any fault or transport
            ' error from it, so errors show here and not at BeginGetMonitoringVisit.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMonitoringVisitAsync(ByVal monitoringVisitId As Integer)
            ' With Nothing as user state, a handler of the completion event cannot tell this call
            ' apart from others started the same way.
            Me.GetMonitoringVisitAsync(monitoringVisitId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMonitoringVisitAsync(ByVal monitoringVisitId As Integer, ByVal userState As Object)
            ' The delegate is built on the first event-based call and stored. Later calls pass the
            ' same instance to InvokeAsync instead of allocating a new one each time.
            If (Me.GetMonitoringVisitOperationCompleted Is Nothing) Then
                Me.GetMonitoringVisitOperationCompleted = AddressOf Me.OnGetMonitoringVisitOperationCompleted
            End If
            ' InvokeAsync returns at once. When the reply, an error or a cancellation comes in,
            ' the stored delegate is posted to the synchronization context captured at this call,
            ' so on a UI thread the handler runs on that thread.
            Me.InvokeAsync("GetMonitoringVisit", New Object() {monitoringVisitId}, Me.GetMonitoringVisitOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the base class's InvokeCompletedEventArgs and passes its Results, Error,
        ''' Cancelled and UserState on in the operation's own typed event arguments.
        ''' </summary>
        Private Sub OnGetMonitoringVisitOperationCompleted(ByVal arg As Object)
            ' GetMonitoringVisitCompletedEvent is the backing field Visual Basic creates for the
            ' event. When no handler is attached, the result and any error are dropped without
            ' notice.
            If (Not (Me.GetMonitoringVisitCompletedEvent) Is Nothing) Then
                ' The base class hands InvokeCompletedEventArgs to the delegate given to
                ' InvokeAsync, so this cast holds for calls started by the overload above.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMonitoringVisitCompleted(Me, New GetMonitoringVisitCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveMonitoringVisitEvent", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveMonitoringVisitEvent(ByVal startDate As Date, ByVal description As String, ByVal eventType As String, ByVal monitoringVisit As String) As String
            ' The four values go out in the order startDate, description, eventType,
            ' monitoringVisit. Both description and monitoringVisit are String, so swapping them
            ' in this array still compiles but sends each under the other's element name.
            Dim results() As Object = Me.Invoke("SaveMonitoringVisitEvent", New Object() {startDate, description, eventType, monitoringVisit})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveMonitoringVisitEvent(ByVal startDate As Date, ByVal description As String, ByVal eventType As String, ByVal monitoringVisit As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array must keep the same order as the synchronous method's parameters, since
            ' BeginInvoke maps items to elements by position and not by name.
            Return Me.BeginInvoke("SaveMonitoringVisitEvent", New Object() {startDate, description, eventType, monitoringVisit}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveMonitoringVisitEvent(ByVal asyncResult As System.IAsyncResult) As String
            ' Index 0 holds the string the service returned for the save. Any fault raised during
            ' the save is thrown by EndInvoke before this line runs.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveMonitoringVisitEventAsync(ByVal startDate As Date, ByVal description As String, ByVal eventType As String, ByVal monitoringVisit As String)
            ' Forwards to the overload with a user state of Nothing, which then sets up the shared
            ' completion delegate.
            Me.SaveMonitoringVisitEventAsync(startDate, description, eventType, monitoringVisit, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveMonitoringVisitEventAsync(ByVal startDate As Date, ByVal description As String, ByVal eventType As String, ByVal monitoringVisit As String, ByVal userState As Object)
            ' Created once and kept, so each event-based save reuses the same delegate to
            ' OnSaveMonitoringVisitEventOperationCompleted.
            If (Me.SaveMonitoringVisitEventOperationCompleted Is Nothing) Then
                Me.SaveMonitoringVisitEventOperationCompleted = AddressOf Me.OnSaveMonitoringVisitEventOperationCompleted
            End If
            ' Argument order here must match the synchronous SaveMonitoringVisitEvent, because
            ' InvokeAsync also serializes against that method's signature.
            Me.InvokeAsync("SaveMonitoringVisitEvent", New Object() {startDate, description, eventType, monitoringVisit}, Me.SaveMonitoringVisitEventOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveMonitoringVisitEventOperationCompleted(ByVal arg As Object)
            ' If no handler is attached to SaveMonitoringVisitEventCompleted, the reply and any
            ' error are dropped without notice.
            If (Not (Me.SaveMonitoringVisitEventCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState are passed through unchanged, so a handler must
                ' check Error and Cancelled before using the returned string.
                RaiseEvent SaveMonitoringVisitEventCompleted(Me, New SaveMonitoringVisitEventCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveMonitoringVisitFollowup", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveMonitoringVisitFollowup(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal eventId As Integer, ByVal followupIds As String, ByVal monitoringVisit As String) As String
            ' Six values go out in the order startDate, parentId, isEvent, eventId, followupIds,
            ' monitoringVisit. If parentId and eventId were swapped here, the call would still
            ' compile and send, with each Integer under the other's element name.
            Dim results() As Object = Me.Invoke("SaveMonitoringVisitFollowup", New Object() {startDate, parentId, isEvent, eventId, followupIds, monitoringVisit})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveMonitoringVisitFollowup(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal eventId As Integer, ByVal followupIds As String, ByVal monitoringVisit As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same six arguments in the same order as the synchronous call, followed by the
            ' callback and the caller's state object that IAsyncResult.AsyncState returns.
            Return Me.BeginInvoke("SaveMonitoringVisitFollowup", New Object() {startDate, parentId, isEvent, eventId, followupIds, monitoringVisit}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveMonitoringVisitFollowup(ByVal asyncResult As System.IAsyncResult) As String
            ' Must receive the IAsyncResult from BeginSaveMonitoringVisitFollowup. EndInvoke waits
            ' for that call and rethrows its error if it failed.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveMonitoringVisitFollowupAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal eventId As Integer, ByVal followupIds As String, ByVal monitoringVisit As String)
            ' Forwards with Nothing as user state, so completion handlers for this overload get a
            ' null UserState.
            Me.SaveMonitoringVisitFollowupAsync(startDate, parentId, isEvent, eventId, followupIds, monitoringVisit, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveMonitoringVisitFollowupAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal eventId As Integer, ByVal followupIds As String, ByVal monitoringVisit As String, ByVal userState As Object)
            ' The completion delegate for this operation is built once here and kept for later
            ' event-based calls.
            If (Me.SaveMonitoringVisitFollowupOperationCompleted Is Nothing) Then
                Me.SaveMonitoringVisitFollowupOperationCompleted = AddressOf Me.OnSaveMonitoringVisitFollowupOperationCompleted
            End If
            ' Returns without waiting. The outcome arrives only through
            ' SaveMonitoringVisitFollowupCompleted, raised by the handler below.
            Me.InvokeAsync("SaveMonitoringVisitFollowup", New Object() {startDate, parentId, isEvent, eventId, followupIds, monitoringVisit}, Me.SaveMonitoringVisitFollowupOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveMonitoringVisitFollowupOperationCompleted(ByVal arg As Object)
            ' Skips raising when SaveMonitoringVisitFollowupCompleted has no handlers, so a fault
            ' in a fire-and-forget call is never seen.
            If (Not (Me.SaveMonitoringVisitFollowupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results holds the reply items with the returned string first, and the typed
                ' arguments are built from that same array.
                RaiseEvent SaveMonitoringVisitFollowupCompleted(Me, New SaveMonitoringVisitFollowupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetCorporateParent", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetCorporateParent(ByVal CorporateparentId As Integer) As String
            ' Sends one Integer under the element name CorporateparentId with the capitalization
            ' shown. Renaming this parameter changes the element the service receives.
            Dim results() As Object = Me.Invoke("GetCorporateParent", New Object() {CorporateparentId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetCorporateParent(ByVal CorporateparentId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same operation name as the synchronous call, so the request carries the
            ' same SOAP action and namespaces.
            Return Me.BeginInvoke("GetCorporateParent", New Object() {CorporateparentId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetCorporateParent(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns item 0 of the reply array as a string, or Nothing if the reply held no
            ' value.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCorporateParentAsync(ByVal CorporateparentId As Integer)
            ' Forwards with Nothing as user state to the overload that sets up the completion
            ' delegate.
            Me.GetCorporateParentAsync(CorporateparentId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCorporateParentAsync(ByVal CorporateparentId As Integer, ByVal userState As Object)
            ' Stores the delegate on first use so later GetCorporateParentAsync calls reuse it.
            If (Me.GetCorporateParentOperationCompleted Is Nothing) Then
                Me.GetCorporateParentOperationCompleted = AddressOf Me.OnGetCorporateParentOperationCompleted
            End If
            ' Completion is reported through GetCorporateParentCompleted and not through a return
            ' value.
            Me.InvokeAsync("GetCorporateParent", New Object() {CorporateparentId}, Me.GetCorporateParentOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCorporateParentOperationCompleted(ByVal arg As Object)
            ' With no subscriber to GetCorporateParentCompleted, the outcome of the call is
            ' discarded.
            If (Not (Me.GetCorporateParentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed on as received, so a handler must check them
                ' before reading the result.
                RaiseEvent GetCorporateParentCompleted(Me, New GetCorporateParentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetCorporateParentsByHeadquartersID", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetCorporateParentsByHeadquartersID(ByVal headquartersId As String) As String
            ' Unlike the other lookups, the id here is a String. Nothing or an empty string is
            ' sent to the service as is, with no check on this side.
            Dim results() As Object = Me.Invoke("GetCorporateParentsByHeadquartersID", New Object() {headquartersId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetCorporateParentsByHeadquartersID(ByVal headquartersId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The string id is the only item in the array, in the same position as in the
            ' synchronous GetCorporateParentsByHeadquartersID.
            Return Me.BeginInvoke("GetCorporateParentsByHeadquartersID", New Object() {headquartersId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetCorporateParentsByHeadquartersID(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the begun call if it is still running, then returns item 0 of its reply as
            ' a string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCorporateParentsByHeadquartersIDAsync(ByVal headquartersId As String)
            ' Forwards with Nothing as user state.
            Me.GetCorporateParentsByHeadquartersIDAsync(headquartersId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCorporateParentsByHeadquartersIDAsync(ByVal headquartersId As String, ByVal userState As Object)
            ' Created once and kept, so every event-based call to this operation shares one
            ' delegate to OnGetCorporateParentsByHeadquartersIDOperationCompleted.
            If (Me.GetCorporateParentsByHeadquartersIDOperationCompleted Is Nothing) Then
                Me.GetCorporateParentsByHeadquartersIDOperationCompleted = AddressOf Me.OnGetCorporateParentsByHeadquartersIDOperationCompleted
            End If
            ' Posts completion back to the context captured at this call and raises
            ' GetCorporateParentsByHeadquartersIDCompleted from the handler below.
            Me.InvokeAsync("GetCorporateParentsByHeadquartersID", New Object() {headquartersId}, Me.GetCorporateParentsByHeadquartersIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCorporateParentsByHeadquartersIDOperationCompleted(ByVal arg As Object)
            ' No event is raised and the result is lost when
            ' GetCorporateParentsByHeadquartersIDCompleted has no handlers.
            If (Not (Me.GetCorporateParentsByHeadquartersIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCorporateParentsByHeadquartersIDCompleted(Me, New GetCorporateParentsByHeadquartersIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetWholesaler", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetWholesaler(ByVal WholesalerId As Integer) As String
            ' Sends one Integer as the WholesalerId element and returns item 0 of the reply as a
            ' string. A fault from the service is thrown here as an exception.
            Dim results() As Object = Me.Invoke("GetWholesaler", New Object() {WholesalerId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetWholesaler(ByVal WholesalerId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Callers must hand the returned IAsyncResult to EndGetWholesaler to get the string or
            ' the exception.
            Return Me.BeginInvoke("GetWholesaler", New Object() {WholesalerId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetWholesaler(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke rethrows any error raised during the call begun by BeginGetWholesaler.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetWholesalerAsync(ByVal WholesalerId As Integer)
            ' Forwards with Nothing as user state.
            Me.GetWholesalerAsync(WholesalerId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetWholesalerAsync(ByVal WholesalerId As Integer, ByVal userState As Object)
            ' The delegate is kept after the first call so repeated GetWholesalerAsync calls reuse
            ' it.
            If (Me.GetWholesalerOperationCompleted Is Nothing) Then
                Me.GetWholesalerOperationCompleted = AddressOf Me.OnGetWholesalerOperationCompleted
            End If
            ' The array holds only the wholesaler id, matching the synchronous GetWholesaler
            ' parameter list.
            Me.InvokeAsync("GetWholesaler", New Object() {WholesalerId}, Me.GetWholesalerOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetWholesalerOperationCompleted(ByVal arg As Object)
            ' If GetWholesalerCompleted has no handlers, the reply is dropped.
            If (Not (Me.GetWholesalerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetWholesalerCompleted(Me, New GetWholesalerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetLatestMonitoringVisit", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetLatestMonitoringVisit(ByVal vendorId As String) As String
            ' Sends the vendor id as a String and returns the service's reply at index 0. Which
            ' visit counts as latest is decided by the service, since this method only passes the
            ' id.
            Dim results() As Object = Me.Invoke("GetLatestMonitoringVisit", New Object() {vendorId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetLatestMonitoringVisit(ByVal vendorId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the same GetLatestMonitoringVisit operation with the same single string
            ' argument.
            Return Me.BeginInvoke("GetLatestMonitoringVisit", New Object() {vendorId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetLatestMonitoringVisit(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the string from the finished call, or throws the error it ended with.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetLatestMonitoringVisitAsync(ByVal vendorId As String)
            Me.GetLatestMonitoringVisitAsync(vendorId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetLatestMonitoringVisitAsync(ByVal vendorId As String, ByVal userState As Object)
            ' Builds the completion delegate only on the first event-based call.
            If (Me.GetLatestMonitoringVisitOperationCompleted Is Nothing) Then
                Me.GetLatestMonitoringVisitOperationCompleted = AddressOf Me.OnGetLatestMonitoringVisitOperationCompleted
            End If
            ' The vendor id string is the only argument, in the same position as in the
            ' synchronous method.
            Me.InvokeAsync("GetLatestMonitoringVisit", New Object() {vendorId}, Me.GetLatestMonitoringVisitOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetLatestMonitoringVisitOperationCompleted(ByVal arg As Object)
            ' The reply is discarded when GetLatestMonitoringVisitCompleted has no handlers.
            If (Not (Me.GetLatestMonitoringVisitCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetLatestMonitoringVisitCompleted(Me, New GetLatestMonitoringVisitCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetProbation", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetProbation(ByVal probationId As Integer) As String
            ' Sends one Integer as the probationId element and returns the reply's first item as a
            ' string.
            Dim results() As Object = Me.Invoke("GetProbation", New Object() {probationId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetProbation(ByVal probationId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Callers must finish this with EndGetProbation to get the result or the exception.
            Return Me.BeginInvoke("GetProbation", New Object() {probationId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetProbation(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the begun call if needed, then returns item 0 of its reply as a string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetProbationAsync(ByVal probationId As Integer)
            Me.GetProbationAsync(probationId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetProbationAsync(ByVal probationId As Integer, ByVal userState As Object)
            ' Stored on the first call so later GetProbationAsync calls reuse the delegate.
            If (Me.GetProbationOperationCompleted Is Nothing) Then
                Me.GetProbationOperationCompleted = AddressOf Me.OnGetProbationOperationCompleted
            End If
            ' Completion comes back through OnGetProbationOperationCompleted on the context
            ' captured at this call.
            Me.InvokeAsync("GetProbation", New Object() {probationId}, Me.GetProbationOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetProbationOperationCompleted(ByVal arg As Object)
            ' The reply is dropped when GetProbationCompleted has no handlers.
            If (Not (Me.GetProbationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetProbationCompleted(Me, New GetProbationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveProbation", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveProbation(ByVal startDate As Date, ByVal parentId As Integer, ByVal isParentEvent As Boolean, ByVal probation As String) As String
            ' Sends startDate, parentId, isParentEvent and probation in that order. Date is
            ' written as an XML dateTime, so its time part and kind travel with the value.
            Dim results() As Object = Me.Invoke("SaveProbation", New Object() {startDate, parentId, isParentEvent, probation})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveProbation(ByVal startDate As Date, ByVal parentId As Integer, ByVal isParentEvent As Boolean, ByVal probation As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same four arguments and order as the synchronous SaveProbation, followed by the
            ' callback and the state object.
            Return Me.BeginInvoke("SaveProbation", New Object() {startDate, parentId, isParentEvent, probation}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveProbation(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the string from the finished save, or throws the error the save ended with.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveProbationAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isParentEvent As Boolean, ByVal probation As String)
            ' Forwards with Nothing as user state to the overload that sets up the completion
            ' delegate.
            Me.SaveProbationAsync(startDate, parentId, isParentEvent, probation, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveProbationAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isParentEvent As Boolean, ByVal probation As String, ByVal userState As Object)
            ' Created once and kept for later event-based SaveProbation calls.
            If (Me.SaveProbationOperationCompleted Is Nothing) Then
                Me.SaveProbationOperationCompleted = AddressOf Me.OnSaveProbationOperationCompleted
            End If
            ' The array order must match the synchronous SaveProbation, or the values land under
            ' the wrong elements.
            Me.InvokeAsync("SaveProbation", New Object() {startDate, parentId, isParentEvent, probation}, Me.SaveProbationOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveProbationOperationCompleted(ByVal arg As Object)
            ' If SaveProbationCompleted has no handlers, the outcome and any error are dropped.
            If (Not (Me.SaveProbationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveProbationCompleted(Me, New SaveProbationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetFoodBasketItems", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetFoodBasketItems(ByVal peerGroupId As Integer) As String
            ' Sends one Integer as the peerGroupId element and returns the reply's first item as a
            ' string.
            Dim results() As Object = Me.Invoke("GetFoodBasketItems", New Object() {peerGroupId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFoodBasketItems(ByVal peerGroupId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Callers must pass the IAsyncResult to the matching End method to get the items
            ' string.
            Return Me.BeginInvoke("GetFoodBasketItems", New Object() {peerGroupId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFoodBasketItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFoodBasketItemsAsync(ByVal peerGroupId As Integer)
            Me.GetFoodBasketItemsAsync(peerGroupId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFoodBasketItemsAsync(ByVal peerGroupId As Integer, ByVal userState As Object)
            ' Stored on the first call so later GetFoodBasketItemsAsync calls reuse the delegate.
            If (Me.GetFoodBasketItemsOperationCompleted Is Nothing) Then
                Me.GetFoodBasketItemsOperationCompleted = AddressOf Me.OnGetFoodBasketItemsOperationCompleted
            End If
            ' Returns at once. The result arrives later through GetFoodBasketItemsCompleted.
            Me.InvokeAsync("GetFoodBasketItems", New Object() {peerGroupId}, Me.GetFoodBasketItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFoodBasketItemsOperationCompleted(ByVal arg As Object)
            ' The reply is discarded when GetFoodBasketItemsCompleted has no handlers.
            If (Not (Me.GetFoodBasketItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFoodBasketItemsCompleted(Me, New GetFoodBasketItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/RecalculatePeerPrice", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function RecalculatePeerPrice(ByVal overridePercent As Integer, ByVal peerGroupCode As String) As String
            ' overridePercent is sent as a whole Integer, so 5 goes out as the text 5. No scaling
            ' or range check happens on this side, and peerGroupCode follows as the second
            ' element.
            Dim results() As Object = Me.Invoke("RecalculatePeerPrice", New Object() {overridePercent, peerGroupCode})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginRecalculatePeerPrice(ByVal overridePercent As Integer, ByVal peerGroupCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two arguments in the same order as the synchronous RecalculatePeerPrice,
            ' followed by the callback and the caller's state object.
            Return Me.BeginInvoke("RecalculatePeerPrice", New Object() {overridePercent, peerGroupCode}, callback, asyncState)
        End Function
        
    End Class
    
End Namespace
