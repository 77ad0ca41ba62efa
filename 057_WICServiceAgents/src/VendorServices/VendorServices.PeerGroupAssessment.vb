' Client-side proxy calls to a SOAP web service for inventory audits, vendor follow-ups, peer
' group assessment options and reassessments, and vendor certification steps. Each operation comes
' in up to three forms: a blocking call through Invoke, a Begin/End pair over BeginInvoke and
' EndInvoke, and an event-based Async overload through InvokeAsync. The event form stores one
' completion delegate per operation, created on first use, and that delegate raises the
' operation's Completed event with the results, error, cancellation flag and user state. Arguments
' always travel as an object array whose order must match the operation's parameters, and the
' reply is read from element 0 of the returned array.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VendorServices
    
    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Starts GetInvAudit_Report without blocking and returns an IAsyncResult that must later
        ''' be handed to EndGetInvAudit_Report. The optional callback runs when the reply or a
        ''' failure arrives, and asyncState comes back unchanged through the result's AsyncState
        ''' property.
        ''' </summary>
        Public Function BeginGetInvAudit_Report(ByVal InvAuditID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The base protocol looks up the operation name against this class's SOAP method
            ' metadata, so the string must match that method name exactly. The one-element array
            ' carries InvAuditID as the only request parameter.
            Return Me.BeginInvoke("GetInvAudit_Report", New Object() {InvAuditID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the call started by BeginGetInvAudit_Report has finished. Any transport
        ''' error or SOAP fault from the server is thrown here, not from the Begin call.
        ''' </summary>
        Public Function EndGetInvAudit_Report(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The server's return value is the first and only element of the result array. CType
            ' to String leaves an empty reply as Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as the user state, so its Completed handler
        ''' gets a null UserState and cannot use it to tell overlapping calls apart.
        ''' </summary>
        Public Overloads Sub GetInvAudit_ReportAsync(ByVal InvAuditID As Integer)
            Me.GetInvAudit_ReportAsync(InvAuditID, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState travels with the request and comes back in the Completed event arguments.
        ''' HttpWebClientProtocol.CancelAsync also uses it as the key for cancelling this particular
        ''' pending call.
        ''' </summary>
        Public Overloads Sub GetInvAudit_ReportAsync(ByVal InvAuditID As Integer, ByVal userState As Object)
            ' The completion delegate is created only on the first asynchronous call and is then
            ' reused by every later call of this operation on the same proxy instance.
            If (Me.GetInvAudit_ReportOperationCompleted Is Nothing) Then
                Me.GetInvAudit_ReportOperationCompleted = AddressOf Me.OnGetInvAudit_ReportOperationCompleted
            End If
            ' InvokeAsync returns at once. When the request ends, the framework calls the stored
            ' delegate with an InvokeCompletedEventArgs, posting it through the synchronization
            ' context that was current here, so a UI caller receives the event on its UI thread.
            Me.InvokeAsync("GetInvAudit_Report", New Object() {InvAuditID}, Me.GetInvAudit_ReportOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the framework's general completion argument into this operation's event arguments
        ''' and raises GetInvAudit_ReportCompleted.
        ''' </summary>
        Private Sub OnGetInvAudit_ReportOperationCompleted(ByVal arg As Object)
            ' GetInvAudit_ReportCompletedEvent is the hidden backing delegate that Visual Basic
            ' creates for the GetInvAudit_ReportCompleted event. When no handler is attached, the
            ' outcome, including any error, is dropped here.
            If (Not (Me.GetInvAudit_ReportCompletedEvent) Is Nothing) Then
                ' The cast expects the InvokeCompletedEventArgs that InvokeAsync supplies. Any
                ' other object would make CType throw InvalidCastException.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed on untouched, so a handler
                ' should check Error and Cancelled before it relies on Results.
                RaiseEvent GetInvAudit_ReportCompleted(Me, New GetInvAudit_ReportCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/DeleteInvAudit", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function DeleteInvAudit(ByVal OccurenceID As Integer, ByVal InvAuditID As Integer) As String
            ' Blocking call: OccurenceID and then InvAuditID are sent as wrapped, literal SOAP
            ' parameters, and the thread waits for the reply. A server fault surfaces as an
            ' exception thrown by Invoke.
            Dim results() As Object = Me.Invoke("DeleteInvAudit", New Object() {OccurenceID, InvAuditID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteInvAudit(ByVal OccurenceID As Integer, ByVal InvAuditID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument order matches the blocking DeleteInvAudit, with OccurenceID first.
            ' Swapping the two values would send each ID in the other's element.
            Return Me.BeginInvoke("DeleteInvAudit", New Object() {OccurenceID, InvAuditID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteInvAudit(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke needs the IAsyncResult returned by BeginDeleteInvAudit. It waits for
            ' completion if the call is still running and rethrows any failure of the request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteInvAuditAsync(ByVal OccurenceID As Integer, ByVal InvAuditID As Integer)
            ' Passes Nothing as the user state to the full overload.
            Me.DeleteInvAuditAsync(OccurenceID, InvAuditID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteInvAuditAsync(ByVal OccurenceID As Integer, ByVal InvAuditID As Integer, ByVal userState As Object)
            ' The field is shared by every DeleteInvAuditAsync call on this proxy instance, so the
            ' delegate is set only once.
            If (Me.DeleteInvAuditOperationCompleted Is Nothing) Then
                Me.DeleteInvAuditOperationCompleted = AddressOf Me.OnDeleteInvAuditOperationCompleted
            End If
            ' The completion callback gets the user state back unchanged. A caller that starts
            ' several deletions can use it to match each Completed event to its request.
            Me.InvokeAsync("DeleteInvAudit", New Object() {OccurenceID, InvAuditID}, Me.DeleteInvAuditOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteInvAuditOperationCompleted(ByVal arg As Object)
            ' With no subscriber to DeleteInvAuditCompleted, nothing is raised and the caller
            ' never learns whether the deletion succeeded.
            If (Not (Me.DeleteInvAuditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A new event-arguments object is built for every completion, so handlers of
                ' different calls never share one.
                RaiseEvent DeleteInvAuditCompleted(Me, New DeleteInvAuditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/LoadInventoryAuditVouchesRedeemed", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function LoadInventoryAuditVouchesRedeemed(ByVal vendorID As String, ByVal StartDate As Date, ByVal EndDate As Date) As String
            ' vendorID, StartDate and EndDate are sent in that order. The client does not check
            ' that StartDate comes before EndDate or that vendorID is non-empty, so any range is
            ' passed to the server as given.
            Dim results() As Object = Me.Invoke("LoadInventoryAuditVouchesRedeemed", New Object() {vendorID, StartDate, EndDate})
            ' The reply is returned as the server's string, or as Nothing when the response has no
            ' value.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginLoadInventoryAuditVouchesRedeemed(ByVal vendorID As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument array is the same as in the blocking call, so both forms send identical
            ' requests.
            Return Me.BeginInvoke("LoadInventoryAuditVouchesRedeemed", New Object() {vendorID, StartDate, EndDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndLoadInventoryAuditVouchesRedeemed(ByVal asyncResult As System.IAsyncResult) As String
            ' Failures of the begun request, including faults raised by the service, are thrown
            ' from this EndInvoke call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub LoadInventoryAuditVouchesRedeemedAsync(ByVal vendorID As String, ByVal StartDate As Date, ByVal EndDate As Date)
            ' Forwards the three date-range arguments with no user state.
            Me.LoadInventoryAuditVouchesRedeemedAsync(vendorID, StartDate, EndDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LoadInventoryAuditVouchesRedeemedAsync(ByVal vendorID As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal userState As Object)
            ' The completion delegate is created once per proxy and reused by every later call.
            If (Me.LoadInventoryAuditVouchesRedeemedOperationCompleted Is Nothing) Then
                Me.LoadInventoryAuditVouchesRedeemedOperationCompleted = AddressOf Me.OnLoadInventoryAuditVouchesRedeemedOperationCompleted
            End If
            ' All three values are packed into the request now. The outcome arrives later through
            ' the LoadInventoryAuditVouchesRedeemedCompleted event.
            Me.InvokeAsync("LoadInventoryAuditVouchesRedeemed", New Object() {vendorID, StartDate, EndDate}, Me.LoadInventoryAuditVouchesRedeemedOperationCompleted, userState)
        End Sub
        
        Private Sub OnLoadInventoryAuditVouchesRedeemedOperationCompleted(ByVal arg As Object)
            ' The event is raised only if a handler is subscribed. Otherwise the returned data is
            ' discarded.
            If (Not (Me.LoadInventoryAuditVouchesRedeemedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LoadInventoryAuditVouchesRedeemedCompleted(Me, New LoadInventoryAuditVouchesRedeemedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorFollowupCollectionFromID", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetVendorFollowupCollectionFromID(ByVal ID As Integer) As String
            ' Sends ID as the single parameter and returns the service's reply string without
            ' interpreting it.
            Dim results() As Object = Me.Invoke("GetVendorFollowupCollectionFromID", New Object() {ID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetVendorFollowupCollectionFromID(ByVal ID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking. Pass the returned IAsyncResult to
            ' EndGetVendorFollowupCollectionFromID.
            Return Me.BeginInvoke("GetVendorFollowupCollectionFromID", New Object() {ID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVendorFollowupCollectionFromID(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the request if it has not finished, and rethrows any error it raised.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVendorFollowupCollectionFromIDAsync(ByVal ID As Integer)
            ' Uses a null user state, which is acceptable when only one such call is outstanding
            ' at a time.
            Me.GetVendorFollowupCollectionFromIDAsync(ID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVendorFollowupCollectionFromIDAsync(ByVal ID As Integer, ByVal userState As Object)
            ' Created lazily so the delegate exists only once an asynchronous follow-up lookup has
            ' actually been requested.
            If (Me.GetVendorFollowupCollectionFromIDOperationCompleted Is Nothing) Then
                Me.GetVendorFollowupCollectionFromIDOperationCompleted = AddressOf Me.OnGetVendorFollowupCollectionFromIDOperationCompleted
            End If
            ' The reply is delivered through GetVendorFollowupCollectionFromIDCompleted, not
            ' returned from this method.
            Me.InvokeAsync("GetVendorFollowupCollectionFromID", New Object() {ID}, Me.GetVendorFollowupCollectionFromIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVendorFollowupCollectionFromIDOperationCompleted(ByVal arg As Object)
            ' If no handler is attached, the completion is ignored, including any error.
            If (Not (Me.GetVendorFollowupCollectionFromIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVendorFollowupCollectionFromIDCompleted(Me, New GetVendorFollowupCollectionFromIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetPeerGroupAssessmentOptions", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetPeerGroupAssessmentOptions(ByVal PeerGroup As Integer) As String
            ' PeerGroup is the only parameter. The proxy returns the reply string exactly as the
            ' service sent it.
            Dim results() As Object = Me.Invoke("GetPeerGroupAssessmentOptions", New Object() {PeerGroup})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetPeerGroupAssessmentOptions(ByVal PeerGroup As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of GetPeerGroupAssessmentOptions. The callback and asyncState are
            ' handed to the framework unchanged.
            Return Me.BeginInvoke("GetPeerGroupAssessmentOptions", New Object() {PeerGroup}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetPeerGroupAssessmentOptions(ByVal asyncResult As System.IAsyncResult) As String
            ' Must be called once for the IAsyncResult returned by
            ' BeginGetPeerGroupAssessmentOptions to obtain the reply or the exception.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetPeerGroupAssessmentOptionsAsync(ByVal PeerGroup As Integer)
            ' Forwards PeerGroup with no user state.
            Me.GetPeerGroupAssessmentOptionsAsync(PeerGroup, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetPeerGroupAssessmentOptionsAsync(ByVal PeerGroup As Integer, ByVal userState As Object)
            ' The stored delegate is reused by every later GetPeerGroupAssessmentOptionsAsync call
            ' on this instance.
            If (Me.GetPeerGroupAssessmentOptionsOperationCompleted Is Nothing) Then
                Me.GetPeerGroupAssessmentOptionsOperationCompleted = AddressOf Me.OnGetPeerGroupAssessmentOptionsOperationCompleted
            End If
            ' The request is sent on a background operation, and its result comes back through the
            ' completion delegate.
            Me.InvokeAsync("GetPeerGroupAssessmentOptions", New Object() {PeerGroup}, Me.GetPeerGroupAssessmentOptionsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPeerGroupAssessmentOptionsOperationCompleted(ByVal arg As Object)
            ' The event fires only when GetPeerGroupAssessmentOptionsCompleted has subscribers.
            If (Not (Me.GetPeerGroupAssessmentOptionsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPeerGroupAssessmentOptionsCompleted(Me, New GetPeerGroupAssessmentOptionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SavePeerGroupAssessmentOptions", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function SavePeerGroupAssessmentOptions(ByVal PeerGroupOptionsDS As System.Data.DataSet) As String
            ' The DataSet is written into the request by its own XML serialization, together with
            ' its schema. The proxy does not inspect its tables, so whatever structure the caller
            ' built is sent to the service.
            Dim results() As Object = Me.Invoke("SavePeerGroupAssessmentOptions", New Object() {PeerGroupOptionsDS})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSavePeerGroupAssessmentOptions(ByVal PeerGroupOptionsDS As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same single DataSet argument as the blocking form. The reply is read by
            ' EndSavePeerGroupAssessmentOptions.
            Return Me.BeginInvoke("SavePeerGroupAssessmentOptions", New Object() {PeerGroupOptionsDS}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSavePeerGroupAssessmentOptions(ByVal asyncResult As System.IAsyncResult) As String
            ' Any failure while saving, reported by the service as a fault, is rethrown from this
            ' call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SavePeerGroupAssessmentOptionsAsync(ByVal PeerGroupOptionsDS As System.Data.DataSet)
            ' Starts the save with a null user state.
            Me.SavePeerGroupAssessmentOptionsAsync(PeerGroupOptionsDS, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SavePeerGroupAssessmentOptionsAsync(ByVal PeerGroupOptionsDS As System.Data.DataSet, ByVal userState As Object)
            ' The completion delegate is set once and shared by all asynchronous saves on this
            ' proxy.
            If (Me.SavePeerGroupAssessmentOptionsOperationCompleted Is Nothing) Then
                Me.SavePeerGroupAssessmentOptionsOperationCompleted = AddressOf Me.OnSavePeerGroupAssessmentOptionsOperationCompleted
            End If
            ' The DataSet is the only request argument, and userState is returned untouched in the
            ' Completed event.
            Me.InvokeAsync("SavePeerGroupAssessmentOptions", New Object() {PeerGroupOptionsDS}, Me.SavePeerGroupAssessmentOptionsOperationCompleted, userState)
        End Sub
        
        Private Sub OnSavePeerGroupAssessmentOptionsOperationCompleted(ByVal arg As Object)
            ' Without a SavePeerGroupAssessmentOptionsCompleted subscriber, the save result and
            ' any error go unreported.
            If (Not (Me.SavePeerGroupAssessmentOptionsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SavePeerGroupAssessmentOptionsCompleted(Me, New SavePeerGroupAssessmentOptionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetPeerGroupMatchingPercentage", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetPeerGroupMatchingPercentage(ByVal VendorString As String) As String
            ' VendorString is sent as one string parameter. Whatever format it carries is left
            ' entirely to the service to parse.
            Dim results() As Object = Me.Invoke("GetPeerGroupMatchingPercentage", New Object() {VendorString})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetPeerGroupMatchingPercentage(ByVal VendorString As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous counterpart of GetPeerGroupMatchingPercentage with the same single
            ' argument.
            Return Me.BeginInvoke("GetPeerGroupMatchingPercentage", New Object() {VendorString}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetPeerGroupMatchingPercentage(ByVal asyncResult As System.IAsyncResult) As String
            ' The percentage comes back as a string, not as a number, so the caller must parse it
            ' if it needs a numeric value.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetPeerGroupMatchingPercentageAsync(ByVal VendorString As String)
            ' Forwards VendorString with a null user state.
            Me.GetPeerGroupMatchingPercentageAsync(VendorString, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetPeerGroupMatchingPercentageAsync(ByVal VendorString As String, ByVal userState As Object)
            ' The completion delegate is created on first use only.
            If (Me.GetPeerGroupMatchingPercentageOperationCompleted Is Nothing) Then
                Me.GetPeerGroupMatchingPercentageOperationCompleted = AddressOf Me.OnGetPeerGroupMatchingPercentageOperationCompleted
            End If
            ' The result is raised later through GetPeerGroupMatchingPercentageCompleted.
            Me.InvokeAsync("GetPeerGroupMatchingPercentage", New Object() {VendorString}, Me.GetPeerGroupMatchingPercentageOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPeerGroupMatchingPercentageOperationCompleted(ByVal arg As Object)
            ' No event is raised unless a handler is attached.
            If (Not (Me.GetPeerGroupMatchingPercentageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPeerGroupMatchingPercentageCompleted(Me, New GetPeerGroupMatchingPercentageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/ReassessPeerGroups", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function ReassessPeerGroups() As String
            ' New Object(-1) {} declares an array whose upper bound is -1, which makes it empty
            ' with zero elements, so the request carries no parameters. Invoke still returns a
            ' result array whose element 0 holds the reply.
            Dim results() As Object = Me.Invoke("ReassessPeerGroups", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginReassessPeerGroups(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same empty argument array as the blocking form.
            Return Me.BeginInvoke("ReassessPeerGroups", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndReassessPeerGroups(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the reassessment reply string once the begun call completes, or throws the
            ' error the call raised.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ReassessPeerGroupsAsync()
            ' Calls the one-argument overload with a null state.
            Me.ReassessPeerGroupsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ReassessPeerGroupsAsync(ByVal userState As Object)
            ' Created once and reused by every later ReassessPeerGroupsAsync call.
            If (Me.ReassessPeerGroupsOperationCompleted Is Nothing) Then
                Me.ReassessPeerGroupsOperationCompleted = AddressOf Me.OnReassessPeerGroupsOperationCompleted
            End If
            ' Because no parameters are sent, the user state is the only thing that can tell
            ' concurrent reassessment requests apart.
            Me.InvokeAsync("ReassessPeerGroups", New Object(-1) {}, Me.ReassessPeerGroupsOperationCompleted, userState)
        End Sub
        
        Private Sub OnReassessPeerGroupsOperationCompleted(ByVal arg As Object)
            ' The event is raised only if ReassessPeerGroupsCompleted has handlers.
            If (Not (Me.ReassessPeerGroupsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ReassessPeerGroupsCompleted(Me, New ReassessPeerGroupsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SavePeerGroupReassessments", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function SavePeerGroupReassessments(ByVal EffectiveDate As Date, ByVal ReassesmentsXML As String) As String
            ' EffectiveDate is sent first and ReassesmentsXML second. The XML travels as an
            ' ordinary string parameter, escaped by the serializer, not as embedded XML nodes.
            Dim results() As Object = Me.Invoke("SavePeerGroupReassessments", New Object() {EffectiveDate, ReassesmentsXML})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSavePeerGroupReassessments(ByVal EffectiveDate As Date, ByVal ReassesmentsXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two arguments in the same order as the blocking SavePeerGroupReassessments.
            Return Me.BeginInvoke("SavePeerGroupReassessments", New Object() {EffectiveDate, ReassesmentsXML}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSavePeerGroupReassessments(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any error from the save once the asynchronous request has finished.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SavePeerGroupReassessmentsAsync(ByVal EffectiveDate As Date, ByVal ReassesmentsXML As String)
            ' Forwards both arguments with no user state.
            Me.SavePeerGroupReassessmentsAsync(EffectiveDate, ReassesmentsXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SavePeerGroupReassessmentsAsync(ByVal EffectiveDate As Date, ByVal ReassesmentsXML As String, ByVal userState As Object)
            ' The completion delegate is created lazily and shared by all asynchronous
            ' reassessment saves on this instance.
            If (Me.SavePeerGroupReassessmentsOperationCompleted Is Nothing) Then
                Me.SavePeerGroupReassessmentsOperationCompleted = AddressOf Me.OnSavePeerGroupReassessmentsOperationCompleted
            End If
            ' The outcome is delivered through SavePeerGroupReassessmentsCompleted.
            Me.InvokeAsync("SavePeerGroupReassessments", New Object() {EffectiveDate, ReassesmentsXML}, Me.SavePeerGroupReassessmentsOperationCompleted, userState)
        End Sub
        
        Private Sub OnSavePeerGroupReassessmentsOperationCompleted(ByVal arg As Object)
            ' If nothing is subscribed, the save result is discarded.
            If (Not (Me.SavePeerGroupReassessmentsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SavePeerGroupReassessmentsCompleted(Me, New SavePeerGroupReassessmentsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/ReassessImportedPeerGroups", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function ReassessImportedPeerGroups(ByVal dsXML As String) As String
            ' dsXML is sent as a single string. The proxy neither parses nor validates it before
            ' sending.
            Dim results() As Object = Me.Invoke("ReassessImportedPeerGroups", New Object() {dsXML})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginReassessImportedPeerGroups(ByVal dsXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form taking the same XML string.
            Return Me.BeginInvoke("ReassessImportedPeerGroups", New Object() {dsXML}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndReassessImportedPeerGroups(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for completion if needed, then returns the reply or throws the request's
            ' error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ReassessImportedPeerGroupsAsync(ByVal dsXML As String)
            ' Starts the call with a null user state.
            Me.ReassessImportedPeerGroupsAsync(dsXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ReassessImportedPeerGroupsAsync(ByVal dsXML As String, ByVal userState As Object)
            ' One completion delegate per proxy instance, created on the first asynchronous call.
            If (Me.ReassessImportedPeerGroupsOperationCompleted Is Nothing) Then
                Me.ReassessImportedPeerGroupsOperationCompleted = AddressOf Me.OnReassessImportedPeerGroupsOperationCompleted
            End If
            ' The XML string and the user state go to InvokeAsync, and the result arrives through
            ' the completion delegate.
            Me.InvokeAsync("ReassessImportedPeerGroups", New Object() {dsXML}, Me.ReassessImportedPeerGroupsOperationCompleted, userState)
        End Sub
        
        Private Sub OnReassessImportedPeerGroupsOperationCompleted(ByVal arg As Object)
            ' The event is raised only for subscribed handlers.
            If (Not (Me.ReassessImportedPeerGroupsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ReassessImportedPeerGroupsCompleted(Me, New ReassessImportedPeerGroupsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorCertificationSteps", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetVendorCertificationSteps() As System.Data.DataSet
            ' Unlike the other operations here, the reply is cast to a DataSet rather than a
            ' String. The serializer rebuilds the DataSet from the response XML, and CType throws
            ' InvalidCastException if element 0 holds any other type.
            Dim results() As Object = Me.Invoke("GetVendorCertificationSteps", New Object(-1) {})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetVendorCertificationSteps(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the parameterless request. The IAsyncResult must be passed to
            ' EndGetVendorCertificationSteps.
            Return Me.BeginInvoke("GetVendorCertificationSteps", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVendorCertificationSteps(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Returns the rebuilt DataSet, or Nothing if the reply was empty, and rethrows any
            ' failure of the request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVendorCertificationStepsAsync()
            ' Passes a null user state to the full overload.
            Me.GetVendorCertificationStepsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVendorCertificationStepsAsync(ByVal userState As Object)
            ' The completion delegate is assigned only on the first call and reused after that.
            If (Me.GetVendorCertificationStepsOperationCompleted Is Nothing) Then
                Me.GetVendorCertificationStepsOperationCompleted = AddressOf Me.OnGetVendorCertificationStepsOperationCompleted
            End If
            ' No parameters are sent, so only userState identifies this request when its
            ' completion is reported.
            Me.InvokeAsync("GetVendorCertificationSteps", New Object(-1) {}, Me.GetVendorCertificationStepsOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
