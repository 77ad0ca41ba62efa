' Client-side proxy operations that send SOAP calls for inventory audits, their entries and FI
' records, event relationships, vendor trade names and high-risk criteria to a remote service, and
' return each reply as a String. Every operation comes in three calling styles built on the
' SoapHttpClientProtocol base: a blocking call, a Begin/End pair, and an event-based Async method
' whose completion is raised through a matching Completed event. Arguments travel as a positional
' Object array, the base class serializes them in wrapped document-literal form, and the first
' element of the reply array is cast back to String. The event-based path keeps shared
' per-instance state: one lazily created completion delegate per operation, reused on every later
' call, plus the event backing field checked before raising. Callers must pass the IAsyncResult
' from a Begin call to its matching End call, and should subscribe to a Completed event before
' starting the Async call whose result they want.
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
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveInventoryAuditAndEvent", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveInventoryAuditAndEvent(ByVal startDate As Date, ByVal description As String, ByVal invAudit As String, ByVal sOccurence As String, ByVal ParentID As Integer, ByVal ParentIsAnEvent As Boolean, ByVal ChildisAnEvent As Boolean) As String
            ' Invoke finds the operation by the string name, which must match this method's name
            ' so the SoapDocumentMethodAttribute above is applied; the seven values are serialized
            ' by position, so the array order must follow the parameter list exactly. Because
            ' ParentIsAnEvent and ChildisAnEvent are both Boolean, swapping them here would still
            ' compile and run but would send each flag under the other's element.
            Dim results() As Object = Me.Invoke("SaveInventoryAuditAndEvent", New Object() {startDate, description, invAudit, sOccurence, ParentID, ParentIsAnEvent, ChildisAnEvent})
            ' In wrapped style the return value is element 0 of the reply array; a missing or nil
            ' return element yields Nothing rather than an exception.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveInventoryAuditAndEvent(ByVal startDate As Date, ByVal description As String, ByVal invAudit As String, ByVal sOccurence As String, ByVal ParentID As Integer, ByVal ParentIsAnEvent As Boolean, ByVal ChildisAnEvent As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BeginInvoke returns at once; the callback runs when the reply arrives, and
            ' asyncState is handed back unchanged through IAsyncResult.AsyncState.
            Return Me.BeginInvoke("SaveInventoryAuditAndEvent", New Object() {startDate, description, invAudit, sOccurence, ParentID, ParentIsAnEvent, ChildisAnEvent}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveInventoryAuditAndEvent(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke blocks until the call finishes if it has not already, and any transport or
            ' SOAP fault from the call is thrown here, not from the Begin method.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveInventoryAuditAndEventAsync(ByVal startDate As Date, ByVal description As String, ByVal invAudit As String, ByVal sOccurence As String, ByVal ParentID As Integer, ByVal ParentIsAnEvent As Boolean, ByVal ChildisAnEvent As Boolean)
            ' Delegates with a Nothing user state, so the caller cannot later single out this call
            ' by its own token.
            Me.SaveInventoryAuditAndEventAsync(startDate, description, invAudit, sOccurence, ParentID, ParentIsAnEvent, ChildisAnEvent, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveInventoryAuditAndEventAsync(ByVal startDate As Date, ByVal description As String, ByVal invAudit As String, ByVal sOccurence As String, ByVal ParentID As Integer, ByVal ParentIsAnEvent As Boolean, ByVal ChildisAnEvent As Boolean, ByVal userState As Object)
            ' The completion delegate is built once per proxy instance and then reused, so
            ' repeated Async calls do not allocate a new delegate each time.
            If (Me.SaveInventoryAuditAndEventOperationCompleted Is Nothing) Then
                Me.SaveInventoryAuditAndEventOperationCompleted = AddressOf Me.OnSaveInventoryAuditAndEventOperationCompleted
            End If
            ' InvokeAsync returns immediately and posts the completion through the synchronization
            ' context captured when the call is made, so in a UI application the Completed event
            ' is raised on the calling UI thread. The base class tracks pending calls by
            ' userState, and a second call with the same still-pending userState, Nothing
            ' included, is rejected.
            Me.InvokeAsync("SaveInventoryAuditAndEvent", New Object() {startDate, description, invAudit, sOccurence, ParentID, ParentIsAnEvent, ChildisAnEvent}, Me.SaveInventoryAuditAndEventOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the InvokeCompletedEventArgs built by the base class and converts it to the
        ''' operation's own event argument type.
        ''' </summary>
        Private Sub OnSaveInventoryAuditAndEventOperationCompleted(ByVal arg As Object)
            ' The hidden backing field of the SaveInventoryAuditAndEventCompleted event is Nothing
            ' while nobody is subscribed, and in that case the result is dropped without building
            ' event arguments.
            If (Not (Me.SaveInventoryAuditAndEventCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Failures and cancellation are not thrown here; they travel in the Error and
                ' Cancelled values, and Results holds the reply array that the event arguments
                ' read the String from.
                RaiseEvent SaveInventoryAuditAndEventCompleted(Me, New SaveInventoryAuditAndEventCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetInventoryAuditEntries", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetInventoryAuditEntries(ByVal InvAuditId As Integer) As String
            ' For example, InvAuditId 42 goes out as a one-element array {42}, serialized as the
            ' InvAuditId element of the GetInventoryAuditEntries request.
            Dim results() As Object = Me.Invoke("GetInventoryAuditEntries", New Object() {InvAuditId})
            ' Element 0 of the reply holds the String result; with no return element this returns
            ' Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetInventoryAuditEntries(ByVal InvAuditId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request as GetInventoryAuditEntries without blocking; asyncState
            ' comes back through IAsyncResult.AsyncState.
            Return Me.BeginInvoke("GetInventoryAuditEntries", New Object() {InvAuditId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetInventoryAuditEntries(ByVal asyncResult As System.IAsyncResult) As String
            ' Must receive the IAsyncResult returned by BeginGetInventoryAuditEntries; a failed
            ' call throws here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetInventoryAuditEntriesAsync(ByVal InvAuditId As Integer)
            ' Uses the Nothing user state, so only one such untagged call can be pending on this
            ' proxy at a time.
            Me.GetInventoryAuditEntriesAsync(InvAuditId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetInventoryAuditEntriesAsync(ByVal InvAuditId As Integer, ByVal userState As Object)
            ' Lazily wires the completion delegate on first use; every later call on this instance
            ' reuses it.
            If (Me.GetInventoryAuditEntriesOperationCompleted Is Nothing) Then
                Me.GetInventoryAuditEntriesOperationCompleted = AddressOf Me.OnGetInventoryAuditEntriesOperationCompleted
            End If
            ' Returns at once; the result reaches callers only through the
            ' GetInventoryAuditEntriesCompleted event, never through a return value.
            Me.InvokeAsync("GetInventoryAuditEntries", New Object() {InvAuditId}, Me.GetInventoryAuditEntriesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the asynchronous GetInventoryAuditEntries call finishes, on the context
        ''' captured when the call began.
        ''' </summary>
        Private Sub OnGetInventoryAuditEntriesOperationCompleted(ByVal arg As Object)
            ' Skips the work when the event has no subscribers, since the backing field is then
            ' Nothing.
            If (Not (Me.GetInventoryAuditEntriesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are handed on unchanged, so subscribers must check them
                ' before reading the result.
                RaiseEvent GetInventoryAuditEntriesCompleted(Me, New GetInventoryAuditEntriesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetInvAuditLists", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInvAuditLists(ByVal VendorStamp As String, ByVal VendorID As String) As String
            ' The two arguments are both Strings and are serialized by position, so swapping
            ' VendorStamp and VendorID here would still compile but send each value under the
            ' other's element name. The order of the attributes on this method does not change how
            ' the call is made.
            Dim results() As Object = Me.Invoke("GetInvAuditLists", New Object() {VendorStamp, VendorID})
            ' Casts element 0 of the reply to String; Nothing comes back unchanged if the service
            ' returns no value.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetInvAuditLists(ByVal VendorStamp As String, ByVal VendorID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of GetInvAuditLists; pair it with EndGetInvAuditLists and the
            ' IAsyncResult returned here.
            Return Me.BeginInvoke("GetInvAuditLists", New Object() {VendorStamp, VendorID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetInvAuditLists(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the call if it is still running and rethrows any fault it raised.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetInvAuditListsAsync(ByVal VendorStamp As String, ByVal VendorID As String)
            ' Passes Nothing as the user state to the full overload.
            Me.GetInvAuditListsAsync(VendorStamp, VendorID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetInvAuditListsAsync(ByVal VendorStamp As String, ByVal VendorID As String, ByVal userState As Object)
            ' The delegate field is set only when empty, so it is created on the first Async call
            ' and shared by all later ones on this instance.
            If (Me.GetInvAuditListsOperationCompleted Is Nothing) Then
                Me.GetInvAuditListsOperationCompleted = AddressOf Me.OnGetInvAuditListsOperationCompleted
            End If
            ' Argument order matches the synchronous call: VendorStamp first, then VendorID.
            Me.InvokeAsync("GetInvAuditLists", New Object() {VendorStamp, VendorID}, Me.GetInvAuditListsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the base class completion arguments into GetInvAuditListsCompletedEventArgs for
        ''' subscribers.
        ''' </summary>
        Private Sub OnGetInvAuditListsOperationCompleted(ByVal arg As Object)
            ' With no subscribers the completed result is discarded.
            If (Not (Me.GetInvAuditListsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A fault during the call appears as invokeArgs.Error instead of an exception
                ' thrown on this thread.
                RaiseEvent GetInvAuditListsCompleted(Me, New GetInvAuditListsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorTradeName", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVendorTradeName(ByVal VendorStamp As String, ByVal VendorID As String) As String
            ' Takes the same two String arguments in the same order as GetInvAuditLists but names
            ' a different operation, so the string passed to Invoke is what selects the remote
            ' method.
            Dim results() As Object = Me.Invoke("GetVendorTradeName", New Object() {VendorStamp, VendorID})
            ' Returns the first reply element as String, or Nothing when it is absent.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetVendorTradeName(ByVal VendorStamp As String, ByVal VendorID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins GetVendorTradeName asynchronously; the callback fires once the reply or a
            ' fault arrives.
            Return Me.BeginInvoke("GetVendorTradeName", New Object() {VendorStamp, VendorID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVendorTradeName(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until completion if needed; call it exactly once for the IAsyncResult from
            ' BeginGetVendorTradeName.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVendorTradeNameAsync(ByVal VendorStamp As String, ByVal VendorID As String)
            ' Convenience overload that supplies a Nothing user state.
            Me.GetVendorTradeNameAsync(VendorStamp, VendorID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVendorTradeNameAsync(ByVal VendorStamp As String, ByVal VendorID As String, ByVal userState As Object)
            ' Creates the completion delegate only on the first call, so later calls reuse the
            ' same instance.
            If (Me.GetVendorTradeNameOperationCompleted Is Nothing) Then
                Me.GetVendorTradeNameOperationCompleted = AddressOf Me.OnGetVendorTradeNameOperationCompleted
            End If
            ' The call runs in the background and its outcome is reported solely through
            ' GetVendorTradeNameCompleted.
            Me.InvokeAsync("GetVendorTradeName", New Object() {VendorStamp, VendorID}, Me.GetVendorTradeNameOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for GetVendorTradeName, invoked by the base class with
        ''' InvokeCompletedEventArgs.
        ''' </summary>
        Private Sub OnGetVendorTradeNameOperationCompleted(ByVal arg As Object)
            ' Tests the event's hidden backing field so no argument object is built when no one
            ' listens.
            If (Not (Me.GetVendorTradeNameCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the reply array, error, cancellation flag and user state through to the
                ' event arguments unchanged.
                RaiseEvent GetVendorTradeNameCompleted(Me, New GetVendorTradeNameCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetInventoryAuditFIs", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetInventoryAuditFIs(ByVal invAuditId As Integer, ByVal recType As Integer) As String
            ' For example, invAuditId 7 and recType 2 become {7, 2} and are written as the
            ' invAuditId and recType elements in that order; both are Integer, so reversing them
            ' would compile and silently query with the values swapped.
            Dim results() As Object = Me.Invoke("GetInventoryAuditFIs", New Object() {invAuditId, recType})
            ' Element 0 is the String return value; a missing one yields Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetInventoryAuditFIs(ByVal invAuditId As Integer, ByVal recType As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same argument array as the synchronous call; the callback and asyncState go only to
            ' the base class.
            Return Me.BeginInvoke("GetInventoryAuditFIs", New Object() {invAuditId, recType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetInventoryAuditFIs(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any failure from the call and returns its String result.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetInventoryAuditFIsAsync(ByVal invAuditId As Integer, ByVal recType As Integer)
            ' Supplies a Nothing user state to the full overload.
            Me.GetInventoryAuditFIsAsync(invAuditId, recType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetInventoryAuditFIsAsync(ByVal invAuditId As Integer, ByVal recType As Integer, ByVal userState As Object)
            ' The delegate is created on the first call and kept for the life of this proxy
            ' instance.
            If (Me.GetInventoryAuditFIsOperationCompleted Is Nothing) Then
                Me.GetInventoryAuditFIsOperationCompleted = AddressOf Me.OnGetInventoryAuditFIsOperationCompleted
            End If
            ' Results arrive only through GetInventoryAuditFIsCompleted, raised on the context
            ' captured here.
            Me.InvokeAsync("GetInventoryAuditFIs", New Object() {invAuditId, recType}, Me.GetInventoryAuditFIsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the base class completion data in GetInventoryAuditFIsCompletedEventArgs.
        ''' </summary>
        Private Sub OnGetInventoryAuditFIsOperationCompleted(ByVal arg As Object)
            ' No subscribers means the result is not delivered anywhere.
            If (Not (Me.GetInventoryAuditFIsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers should check Error and Cancelled before using the result.
                RaiseEvent GetInventoryAuditFIsCompleted(Me, New GetInventoryAuditFIsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveInventoryAudit", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveInventoryAudit(ByVal xinvAudit As String) As String
            ' Sends the single xinvAudit String as-is; this method neither builds nor checks its
            ' contents.
            Dim results() As Object = Me.Invoke("SaveInventoryAudit", New Object() {xinvAudit})
            ' Returns the service's String reply from element 0, or Nothing if there is none.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveInventoryAudit(ByVal xinvAudit As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form; finish it with EndSaveInventoryAudit.
            Return Me.BeginInvoke("SaveInventoryAudit", New Object() {xinvAudit}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveInventoryAudit(ByVal asyncResult As System.IAsyncResult) As String
            ' Any fault from the save call is thrown here rather than from the Begin method.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveInventoryAuditAsync(ByVal xinvAudit As String)
            ' Defaults the user state to Nothing.
            Me.SaveInventoryAuditAsync(xinvAudit, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveInventoryAuditAsync(ByVal xinvAudit As String, ByVal userState As Object)
            ' Creates the completion delegate once and reuses it on every later call.
            If (Me.SaveInventoryAuditOperationCompleted Is Nothing) Then
                Me.SaveInventoryAuditOperationCompleted = AddressOf Me.OnSaveInventoryAuditOperationCompleted
            End If
            ' Fire-and-notify call: the outcome arrives only through SaveInventoryAuditCompleted.
            Me.InvokeAsync("SaveInventoryAudit", New Object() {xinvAudit}, Me.SaveInventoryAuditOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the asynchronous SaveInventoryAudit call completes.
        ''' </summary>
        Private Sub OnSaveInventoryAuditOperationCompleted(ByVal arg As Object)
            ' Nothing is raised when the event has no handlers attached.
            If (Not (Me.SaveInventoryAuditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Errors reach subscribers through the Error value, not as a thrown exception.
                RaiseEvent SaveInventoryAuditCompleted(Me, New SaveInventoryAuditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveEventRelationship", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveEventRelationship(ByVal xEventRelationship As String) As String
            ' Sends the xEventRelationship String unchanged as the single request element.
            Dim results() As Object = Me.Invoke("SaveEventRelationship", New Object() {xEventRelationship})
            ' The String in element 0 is returned directly, or Nothing if no value came back.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveEventRelationship(ByVal xEventRelationship As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the call without blocking; pair it with EndSaveEventRelationship.
            Return Me.BeginInvoke("SaveEventRelationship", New Object() {xEventRelationship}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveEventRelationship(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks if the call has not finished and rethrows any failure it recorded.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveEventRelationshipAsync(ByVal xEventRelationship As String)
            ' Passes Nothing as the user state.
            Me.SaveEventRelationshipAsync(xEventRelationship, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveEventRelationshipAsync(ByVal xEventRelationship As String, ByVal userState As Object)
            ' The delegate is made on first use and stored in the field so later calls skip this
            ' step.
            If (Me.SaveEventRelationshipOperationCompleted Is Nothing) Then
                Me.SaveEventRelationshipOperationCompleted = AddressOf Me.OnSaveEventRelationshipOperationCompleted
            End If
            ' The String reply reaches callers through SaveEventRelationshipCompleted once the
            ' call ends.
            Me.InvokeAsync("SaveEventRelationship", New Object() {xEventRelationship}, Me.SaveEventRelationshipOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Translates the base class completion arguments into
        ''' SaveEventRelationshipCompletedEventArgs.
        ''' </summary>
        Private Sub OnSaveEventRelationshipOperationCompleted(ByVal arg As Object)
            ' Nothing is done when no handler is subscribed.
            If (Not (Me.SaveEventRelationshipCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the reply array together with Error, Cancelled and UserState.
                RaiseEvent SaveEventRelationshipCompleted(Me, New SaveEventRelationshipCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveInventoryAuditEntries", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveInventoryAuditEntries(ByVal xIAEs As String) As String
            ' The xIAEs String is passed through unchanged as the operation's only argument.
            Dim results() As Object = Me.Invoke("SaveInventoryAuditEntries", New Object() {xIAEs})
            ' Returns element 0 of the reply as String, or Nothing when it is absent.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveInventoryAuditEntries(ByVal xIAEs As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous start of SaveInventoryAuditEntries; asyncState is returned through the
            ' IAsyncResult.
            Return Me.BeginInvoke("SaveInventoryAuditEntries", New Object() {xIAEs}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveInventoryAuditEntries(ByVal asyncResult As System.IAsyncResult) As String
            ' Must be given the IAsyncResult from BeginSaveInventoryAuditEntries; faults are
            ' thrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveInventoryAuditEntriesAsync(ByVal xIAEs As String)
            ' Uses a Nothing user state, so only one such untagged call can be pending on this
            ' proxy at a time.
            Me.SaveInventoryAuditEntriesAsync(xIAEs, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveInventoryAuditEntriesAsync(ByVal xIAEs As String, ByVal userState As Object)
            ' The completion delegate is created lazily on the first call and reused after that.
            If (Me.SaveInventoryAuditEntriesOperationCompleted Is Nothing) Then
                Me.SaveInventoryAuditEntriesOperationCompleted = AddressOf Me.OnSaveInventoryAuditEntriesOperationCompleted
            End If
            ' Returns immediately; the completion is posted to the context captured at this point.
            Me.InvokeAsync("SaveInventoryAuditEntries", New Object() {xIAEs}, Me.SaveInventoryAuditEntriesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for SaveInventoryAuditEntries, called by the base class.
        ''' </summary>
        Private Sub OnSaveInventoryAuditEntriesOperationCompleted(ByVal arg As Object)
            ' The event backing field is Nothing without subscribers, and the result is then
            ' dropped.
            If (Not (Me.SaveInventoryAuditEntriesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Failure and cancellation are reported as data, so handlers must inspect Error
                ' and Cancelled first.
                RaiseEvent SaveInventoryAuditEntriesCompleted(Me, New SaveInventoryAuditEntriesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveHighRiskCriterias", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveHighRiskCriterias(ByVal xmlHRCs As String) As String
            ' The xmlHRCs String goes over the wire as the single wrapped request element, with no
            ' handling by this method.
            Dim results() As Object = Me.Invoke("SaveHighRiskCriterias", New Object() {xmlHRCs})
            ' Element 0 of the reply is cast to String; a missing return element gives Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveHighRiskCriterias(ByVal xmlHRCs As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of SaveHighRiskCriterias; complete it with
            ' EndSaveHighRiskCriterias.
            Return Me.BeginInvoke("SaveHighRiskCriterias", New Object() {xmlHRCs}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveHighRiskCriterias(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the reply if needed and throws any fault raised during the call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveHighRiskCriteriasAsync(ByVal xmlHRCs As String)
            ' Delegates with a Nothing user state.
            Me.SaveHighRiskCriteriasAsync(xmlHRCs, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveHighRiskCriteriasAsync(ByVal xmlHRCs As String, ByVal userState As Object)
            ' Creates the delegate once per proxy instance; later calls reuse the stored one.
            If (Me.SaveHighRiskCriteriasOperationCompleted Is Nothing) Then
                Me.SaveHighRiskCriteriasOperationCompleted = AddressOf Me.OnSaveHighRiskCriteriasOperationCompleted
            End If
            ' The only way to get this call's reply is through the SaveHighRiskCriteriasCompleted
            ' event.
            Me.InvokeAsync("SaveHighRiskCriterias", New Object() {xmlHRCs}, Me.SaveHighRiskCriteriasOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs on completion of the asynchronous SaveHighRiskCriterias call.
        ''' </summary>
        Private Sub OnSaveHighRiskCriteriasOperationCompleted(ByVal arg As Object)
            ' Skips building event arguments when nobody is subscribed.
            If (Not (Me.SaveHighRiskCriteriasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes results, error, cancellation flag and user state on unchanged.
                RaiseEvent SaveHighRiskCriteriasCompleted(Me, New SaveHighRiskCriteriasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveHighRiskCriteriaVendorManualSets", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveHighRiskCriteriaVendorManualSets(ByVal xmlHRCMSs As String) As String
            ' Sends xmlHRCMSs unchanged; the operation name string must match this method's name
            ' for its SOAP attribute to apply.
            Dim results() As Object = Me.Invoke("SaveHighRiskCriteriaVendorManualSets", New Object() {xmlHRCMSs})
            ' Returns the first reply element as String, or Nothing when the reply has no value.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveHighRiskCriteriaVendorManualSets(ByVal xmlHRCMSs As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the call without blocking; the callback runs once the reply or a fault
            ' arrives.
            Return Me.BeginInvoke("SaveHighRiskCriteriaVendorManualSets", New Object() {xmlHRCMSs}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveHighRiskCriteriaVendorManualSets(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the call started by BeginSaveHighRiskCriteriaVendorManualSets and rethrows
            ' any failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveHighRiskCriteriaVendorManualSetsAsync(ByVal xmlHRCMSs As String)
            ' Supplies a Nothing user state to the full overload.
            Me.SaveHighRiskCriteriaVendorManualSetsAsync(xmlHRCMSs, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveHighRiskCriteriaVendorManualSetsAsync(ByVal xmlHRCMSs As String, ByVal userState As Object)
            ' The completion delegate is built on the first call and reused for all later ones on
            ' this instance.
            If (Me.SaveHighRiskCriteriaVendorManualSetsOperationCompleted Is Nothing) Then
                Me.SaveHighRiskCriteriaVendorManualSetsOperationCompleted = AddressOf Me.OnSaveHighRiskCriteriaVendorManualSetsOperationCompleted
            End If
            ' Returns at once; the outcome is delivered only through
            ' SaveHighRiskCriteriaVendorManualSetsCompleted.
            Me.InvokeAsync("SaveHighRiskCriteriaVendorManualSets", New Object() {xmlHRCMSs}, Me.SaveHighRiskCriteriaVendorManualSetsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the base class completion arguments for the last operation in this set into its
        ''' own event argument type.
        ''' </summary>
        Private Sub OnSaveHighRiskCriteriaVendorManualSetsOperationCompleted(ByVal arg As Object)
            ' With no subscribers the completed result is discarded without building event
            ' arguments.
            If (Not (Me.SaveHighRiskCriteriaVendorManualSetsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Errors and cancellation reach handlers in the event arguments rather than as
                ' exceptions on this thread.
                RaiseEvent SaveHighRiskCriteriaVendorManualSetsCompleted(Me, New SaveHighRiskCriteriaVendorManualSetsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
