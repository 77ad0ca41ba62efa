' A SOAP client proxy for the vendor web service, written as part of a partial class over
' SoapHttpClientProtocol; every operation returns a String. Each operation comes in three calling
' styles that share one wire description: a blocking call, a Begin/End pair built on IAsyncResult,
' and Async overloads that report completion through an event. The blocking function carries the
' SOAP attributes, and the other styles reach the same metadata by passing the same operation name
' string. Per-instance delegate fields are created lazily on the first Async call and reused, and
' private handlers turn library completion arguments into typed event arguments.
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
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/VendorEventReassign", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function VendorEventReassign(ByVal pOldEventID As String, ByVal pOldFollowupID As String, ByVal pNewVendorID As String, ByVal pNewParentID As String, ByVal pNewParentIsEvent As Boolean, ByVal pNewParentIsFollowup As Boolean, ByVal pModifyUserId As String) As String
            ' Invoke finds the operation's metadata by this exact name among the class's
            ' attributed methods, so the string must match the function name. The array positions
            ' map in order onto the wrapped request parameters, so reordering the array without
            ' reordering the signature misbinds values. A SOAP fault or transport error is thrown
            ' from here instead of being returned.
            Dim results() As Object = Me.Invoke("VendorEventReassign", New Object() {pOldEventID, pOldFollowupID, pNewVendorID, pNewParentID, pNewParentIsEvent, pNewParentIsFollowup, pModifyUserId})
            ' Element 0 of the response array is the method's return value; any out parameters
            ' would follow it. If the service returns no value, this is Nothing.
            Return CType(results(0), String)
        End Function
        
        '''<remarks/>
        Public Function BeginVendorEventReassign(ByVal pOldEventID As String, ByVal pOldFollowupID As String, ByVal pNewVendorID As String, ByVal pNewParentID As String, ByVal pNewParentIsEvent As Boolean, ByVal pNewParentIsFollowup As Boolean, ByVal pModifyUserId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This method has no SoapDocumentMethod attribute of its own. It reuses the blocking
            ' method's metadata through the shared name string, so renaming either one breaks the
            ' other. It returns at once, and the callback receives the IAsyncResult when the
            ' exchange finishes.
            Return Me.BeginInvoke("VendorEventReassign", New Object() {pOldEventID, pOldFollowupID, pNewVendorID, pNewParentID, pNewParentIsEvent, pNewParentIsFollowup, pModifyUserId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndVendorEventReassign(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke blocks until the call has finished and rethrows any fault raised during
            ' it. It must get the IAsyncResult that BeginVendorEventReassign returned on this same
            ' proxy instance.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The result is unpacked the same way as in the blocking call, so every calling style
            ' yields the same string.
            Return CType(results(0), String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub VendorEventReassignAsync(ByVal pOldEventID As String, ByVal pOldFollowupID As String, ByVal pNewVendorID As String, ByVal pNewParentID As String, ByVal pNewParentIsEvent As Boolean, ByVal pNewParentIsFollowup As Boolean, ByVal pModifyUserId As String)
            ' A Nothing userState means the completion event carries no state, so overlapping
            ' calls made through this overload cannot be told apart by state.
            Me.VendorEventReassignAsync(pOldEventID, pOldFollowupID, pNewVendorID, pNewParentID, pNewParentIsEvent, pNewParentIsFollowup, pModifyUserId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub VendorEventReassignAsync(ByVal pOldEventID As String, ByVal pOldFollowupID As String, ByVal pNewVendorID As String, ByVal pNewParentID As String, ByVal pNewParentIsEvent As Boolean, ByVal pNewParentIsFollowup As Boolean, ByVal pModifyUserId As String, ByVal userState As Object)
            ' The delegate is created on the first Async call only, and later calls reuse it.
            ' Every pending call of this operation then shares one completion handler.
            If (Me.VendorEventReassignOperationCompleted Is Nothing) Then
                Me.VendorEventReassignOperationCompleted = AddressOf Me.OnVendorEventReassignOperationCompleted
            End If
            ' InvokeAsync returns immediately. The library later calls the delegate through the
            ' synchronization context captured now, so in a UI app the event fires on the calling
            ' thread. The userState is handed back unchanged and is the key that CancelAsync uses.
            Me.InvokeAsync("VendorEventReassign", New Object() {pOldEventID, pOldFollowupID, pNewVendorID, pNewParentID, pNewParentIsEvent, pNewParentIsFollowup, pModifyUserId}, Me.VendorEventReassignOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The argument arrives as Object because the delegate type is SendOrPostCallback. The
        ''' library passes an InvokeCompletedEventArgs.
        ''' </summary>
        Private Sub OnVendorEventReassignOperationCompleted(ByVal arg As Object)
            ' VendorEventReassignCompletedEvent is the hidden field that Visual Basic generates
            ' behind the event. Testing it skips building argument objects when no handler is
            ' attached.
            If (Not (Me.VendorEventReassignCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed through without being checked. A failed or
                ' cancelled call still raises the event, so subscribers must check Error and
                ' Cancelled before using the results.
                RaiseEvent VendorEventReassignCompleted(Me, New VendorEventReassignCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetFITypesByPeerGroup", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetFITypesByPeerGroup(ByVal ReportTypeID As Integer, ByVal FromDate As System.DateTime, ByVal ToDate As System.DateTime) As String
            ' ReportTypeID and both dates are boxed into the array. No range or ordering check
            ' happens here, so a FromDate later than ToDate reaches the service unchanged.
            Dim results() As Object = Me.Invoke("GetFITypesByPeerGroup", New Object() {ReportTypeID, FromDate, ToDate})
            ' This takes the same element-0 unpacking as every other operation in the class; the
            ' string's content is defined by the service.
            Return CType(results(0), String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFITypesByPeerGroup(ByVal ReportTypeID As Integer, ByVal FromDate As System.DateTime, ByVal ToDate As System.DateTime, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The name string links this call to the attributes on GetFITypesByPeerGroup, so both
            ' must stay spelled alike.
            Return Me.BeginInvoke("GetFITypesByPeerGroup", New Object() {ReportTypeID, FromDate, ToDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFITypesByPeerGroup(ByVal asyncResult As System.IAsyncResult) As String
            ' This rethrows any fault from the exchange. Pass only the IAsyncResult from
            ' BeginGetFITypesByPeerGroup.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFITypesByPeerGroupAsync(ByVal ReportTypeID As Integer, ByVal FromDate As System.DateTime, ByVal ToDate As System.DateTime)
            ' This forwards with a Nothing state, so completions of simultaneous calls arrive
            ' without any distinguishing state.
            Me.GetFITypesByPeerGroupAsync(ReportTypeID, FromDate, ToDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFITypesByPeerGroupAsync(ByVal ReportTypeID As Integer, ByVal FromDate As System.DateTime, ByVal ToDate As System.DateTime, ByVal userState As Object)
            ' The handler delegate is created once per proxy instance and then shared by all later
            ' Async calls of this operation.
            If (Me.GetFITypesByPeerGroupOperationCompleted Is Nothing) Then
                Me.GetFITypesByPeerGroupOperationCompleted = AddressOf Me.OnGetFITypesByPeerGroupOperationCompleted
            End If
            ' The argument order here must match the blocking method's parameters, just as in the
            ' synchronous Invoke.
            Me.InvokeAsync("GetFITypesByPeerGroup", New Object() {ReportTypeID, FromDate, ToDate}, Me.GetFITypesByPeerGroupOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The library calls this on the captured context when a GetFITypesByPeerGroup call started
        ''' by InvokeAsync completes.
        ''' </summary>
        Private Sub OnGetFITypesByPeerGroupOperationCompleted(ByVal arg As Object)
            ' The event's backing field is Nothing when no handler is subscribed. In that case the
            ' completion is dropped silently.
            If (Not (Me.GetFITypesByPeerGroupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw results array goes into the typed argument class, which owns unpacking
                ' the string result.
                RaiseEvent GetFITypesByPeerGroupCompleted(Me, New GetFITypesByPeerGroupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetMonitorResources", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetMonitorResources(ByVal pLoadUnassignedStaff As Object, ByVal pLoadSavedResources As Object, ByVal pUseSingleTableView As Object) As String
            ' These three parameters are typed Object, so the serializer writes each value
            ' according to its runtime type. A Boolean, an Integer or a String travel differently,
            ' and nothing here converts them first.
            Dim results() As Object = Me.Invoke("GetMonitorResources", New Object() {pLoadUnassignedStaff, pLoadSavedResources, pUseSingleTableView})
            ' Element 0 holds the returned string, unchanged by the Object-typed inputs.
            Return CType(results(0), String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMonitorResources(ByVal pLoadUnassignedStaff As Object, ByVal pLoadSavedResources As Object, ByVal pUseSingleTableView As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This reuses the GetMonitorResources metadata by name. The Object-typed arguments are
            ' serialized by runtime type here too.
            Return Me.BeginInvoke("GetMonitorResources", New Object() {pLoadUnassignedStaff, pLoadSavedResources, pUseSingleTableView}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMonitorResources(ByVal asyncResult As System.IAsyncResult) As String
            ' This waits if the call is still running and rethrows its fault. The IAsyncResult
            ' must come from BeginGetMonitorResources.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMonitorResourcesAsync(ByVal pLoadUnassignedStaff As Object, ByVal pLoadSavedResources As Object, ByVal pUseSingleTableView As Object)
            ' This delegates to the state-taking overload with Nothing, so the completion event's
            ' UserState is Nothing.
            Me.GetMonitorResourcesAsync(pLoadUnassignedStaff, pLoadSavedResources, pUseSingleTableView, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMonitorResourcesAsync(ByVal pLoadUnassignedStaff As Object, ByVal pLoadSavedResources As Object, ByVal pUseSingleTableView As Object, ByVal userState As Object)
            ' The null check makes delegate creation happen once per instance; later calls skip
            ' it.
            If (Me.GetMonitorResourcesOperationCompleted Is Nothing) Then
                Me.GetMonitorResourcesOperationCompleted = AddressOf Me.OnGetMonitorResourcesOperationCompleted
            End If
            ' The same three values go into the array in signature order. The userState returned
            ' in the event identifies which request finished.
            Me.InvokeAsync("GetMonitorResources", New Object() {pLoadUnassignedStaff, pLoadSavedResources, pUseSingleTableView}, Me.GetMonitorResourcesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This adapts the library's untyped completion into the GetMonitorResourcesCompleted
        ''' event.
        ''' </summary>
        Private Sub OnGetMonitorResourcesOperationCompleted(ByVal arg As Object)
            ' Building the typed arguments is skipped when nothing listens for this operation's
            ' event.
            If (Not (Me.GetMonitorResourcesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Cancelled and Error are forwarded as given, and no result is read here, so a
                ' failed call cannot throw inside this handler.
                RaiseEvent GetMonitorResourcesCompleted(Me, New GetMonitorResourcesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveMonitorResources", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function SaveMonitorResources(ByVal pXml As String, ByVal pModifyUserId As String) As String
            ' pXml travels as the text content of one string element. The serializer escapes its
            ' markup characters, so the server receives the XML as text, not as nested elements.
            Dim results() As Object = Me.Invoke("SaveMonitorResources", New Object() {pXml, pModifyUserId})
            ' The string returned is passed straight through; interpreting it is left to the
            ' caller.
            Return CType(results(0), String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveMonitorResources(ByVal pXml As String, ByVal pModifyUserId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The SaveMonitorResources name links this call to the attributes on the blocking
            ' method.
            Return Me.BeginInvoke("SaveMonitorResources", New Object() {pXml, pModifyUserId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveMonitorResources(ByVal asyncResult As System.IAsyncResult) As String
            ' Any fault from the save surfaces here, not in BeginSaveMonitorResources, because
            ' EndInvoke rethrows it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveMonitorResourcesAsync(ByVal pXml As String, ByVal pModifyUserId As String)
            ' Forwarding with Nothing as state is safe for single calls but leaves concurrent
            ' saves indistinguishable in the event.
            Me.SaveMonitorResourcesAsync(pXml, pModifyUserId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveMonitorResourcesAsync(ByVal pXml As String, ByVal pModifyUserId As String, ByVal userState As Object)
            ' The delegate is allocated lazily on the first Async save, then reused for every
            ' later one on this instance.
            If (Me.SaveMonitorResourcesOperationCompleted Is Nothing) Then
                Me.SaveMonitorResourcesOperationCompleted = AddressOf Me.OnSaveMonitorResourcesOperationCompleted
            End If
            ' The XML and the user id are sent in signature order. Swapping them would compile,
            ' since both are strings, yet send each value in the other's slot.
            Me.InvokeAsync("SaveMonitorResources", New Object() {pXml, pModifyUserId}, Me.SaveMonitorResourcesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This runs on the captured context once an Async save completes, whether it succeeded,
        ''' failed or was cancelled.
        ''' </summary>
        Private Sub OnSaveMonitorResourcesOperationCompleted(ByVal arg As Object)
            ' When no subscriber exists, the completion, including any error, goes unreported.
            If (Not (Me.SaveMonitorResourcesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results, error, cancel flag and state are copied into the typed save event
                ' arguments.
                RaiseEvent SaveMonitorResourcesCompleted(Me, New SaveMonitorResourcesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/DeleteMonitorResources", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function DeleteMonitorResources(ByVal pMonitorResourceIDs As String) As String
            ' The IDs go as one string, with no splitting, trimming or emptiness check here, so an
            ' empty string is sent as is and its meaning is up to the service.
            Dim results() As Object = Me.Invoke("DeleteMonitorResources", New Object() {pMonitorResourceIDs})
            ' The response's first element is returned without inspection.
            Return CType(results(0), String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteMonitorResources(ByVal pMonitorResourceIDs As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This shares the DeleteMonitorResources metadata through the name string, so the two
            ' spellings must agree.
            Return Me.BeginInvoke("DeleteMonitorResources", New Object() {pMonitorResourceIDs}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteMonitorResources(ByVal asyncResult As System.IAsyncResult) As String
            ' This rethrows any fault and needs the IAsyncResult from BeginDeleteMonitorResources.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteMonitorResourcesAsync(ByVal pMonitorResourceIDs As String)
            ' The single-argument form supplies Nothing as state for the completion event.
            Me.DeleteMonitorResourcesAsync(pMonitorResourceIDs, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteMonitorResourcesAsync(ByVal pMonitorResourceIDs As String, ByVal userState As Object)
            ' This creates the completion delegate the first time an Async delete runs on this
            ' instance.
            If (Me.DeleteMonitorResourcesOperationCompleted Is Nothing) Then
                Me.DeleteMonitorResourcesOperationCompleted = AddressOf Me.OnDeleteMonitorResourcesOperationCompleted
            End If
            ' One-element argument array; the callback fires later on the captured context.
            Me.InvokeAsync("DeleteMonitorResources", New Object() {pMonitorResourceIDs}, Me.DeleteMonitorResourcesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This translates the library's completion into DeleteMonitorResourcesCompleted.
        ''' </summary>
        Private Sub OnDeleteMonitorResourcesOperationCompleted(ByVal arg As Object)
            ' This skips argument construction when no handler is attached to the event.
            If (Not (Me.DeleteMonitorResourcesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' This passes results and status through unchanged; subscribers check Error before
                ' reading the result.
                RaiseEvent DeleteMonitorResourcesCompleted(Me, New DeleteMonitorResourcesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/VendorReportBenefitsRedeemed", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function VendorReportBenefitsRedeemed(ByVal pVendorIDs As String, ByVal pStampNumbers As String, ByVal pStartDate As Object, ByVal pEndDate As Object, ByVal pUseSingleTableView As Object) As String
            ' Vendor IDs and stamp numbers are plain strings, while the two dates and the view
            ' flag are Object, so their serialized form follows whatever runtime type the caller
            ' supplies.
            Dim results() As Object = Me.Invoke("VendorReportBenefitsRedeemed", New Object() {pVendorIDs, pStampNumbers, pStartDate, pEndDate, pUseSingleTableView})
            ' This returns the report string from element 0 of the response.
            Return CType(results(0), String)
        End Function
        
        '''<remarks/>
        Public Function BeginVendorReportBenefitsRedeemed(ByVal pVendorIDs As String, ByVal pStampNumbers As String, ByVal pStartDate As Object, ByVal pEndDate As Object, ByVal pUseSingleTableView As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This reuses the VendorReportBenefitsRedeemed metadata by name, with the same
            ' five-slot order as the blocking call.
            Return Me.BeginInvoke("VendorReportBenefitsRedeemed", New Object() {pVendorIDs, pStampNumbers, pStartDate, pEndDate, pUseSingleTableView}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndVendorReportBenefitsRedeemed(ByVal asyncResult As System.IAsyncResult) As String
            ' This blocks until the report call finishes and rethrows any fault it raised.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub VendorReportBenefitsRedeemedAsync(ByVal pVendorIDs As String, ByVal pStampNumbers As String, ByVal pStartDate As Object, ByVal pEndDate As Object, ByVal pUseSingleTableView As Object)
            ' This forwards to the state-taking overload with a Nothing userState.
            Me.VendorReportBenefitsRedeemedAsync(pVendorIDs, pStampNumbers, pStartDate, pEndDate, pUseSingleTableView, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub VendorReportBenefitsRedeemedAsync(ByVal pVendorIDs As String, ByVal pStampNumbers As String, ByVal pStartDate As Object, ByVal pEndDate As Object, ByVal pUseSingleTableView As Object, ByVal userState As Object)
            ' The delegate is created once per instance, then shared by every Async report call of
            ' this kind.
            If (Me.VendorReportBenefitsRedeemedOperationCompleted Is Nothing) Then
                Me.VendorReportBenefitsRedeemedOperationCompleted = AddressOf Me.OnVendorReportBenefitsRedeemedOperationCompleted
            End If
            ' The five arguments must stay in signature order; the userState comes back in the
            ' completion event.
            Me.InvokeAsync("VendorReportBenefitsRedeemed", New Object() {pVendorIDs, pStampNumbers, pStartDate, pEndDate, pUseSingleTableView}, Me.VendorReportBenefitsRedeemedOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is invoked on the captured context when the report call ends.
        ''' </summary>
        Private Sub OnVendorReportBenefitsRedeemedOperationCompleted(ByVal arg As Object)
            ' This checks the event's backing field so that no arguments are built without
            ' subscribers.
            If (Not (Me.VendorReportBenefitsRedeemedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' This wraps the raw completion data in the report-specific event arguments
                ' without checking for errors.
                RaiseEvent VendorReportBenefitsRedeemedCompleted(Me, New VendorReportBenefitsRedeemedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/VendorReportPeerGroupPriceOverride", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function VendorReportPeerGroupPriceOverride(ByVal pPeerGroupIDs As String, ByVal pStartDate As Object, ByVal pEndDate As Object, ByVal pUseSingleTableView As Object) As String
            ' Peer group IDs go as one string; the Object-typed dates and flag are written
            ' according to their runtime types.
            Dim results() As Object = Me.Invoke("VendorReportPeerGroupPriceOverride", New Object() {pPeerGroupIDs, pStartDate, pEndDate, pUseSingleTableView})
            ' The report comes back as the string in element 0.
            Return CType(results(0), String)
        End Function
        
        '''<remarks/>
        Public Function BeginVendorReportPeerGroupPriceOverride(ByVal pPeerGroupIDs As String, ByVal pStartDate As Object, ByVal pEndDate As Object, ByVal pUseSingleTableView As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This shares the metadata of the blocking method through the identical name string.
            Return Me.BeginInvoke("VendorReportPeerGroupPriceOverride", New Object() {pPeerGroupIDs, pStartDate, pEndDate, pUseSingleTableView}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndVendorReportPeerGroupPriceOverride(ByVal asyncResult As System.IAsyncResult) As String
            ' This rethrows any fault and expects the IAsyncResult from
            ' BeginVendorReportPeerGroupPriceOverride.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub VendorReportPeerGroupPriceOverrideAsync(ByVal pPeerGroupIDs As String, ByVal pStartDate As Object, ByVal pEndDate As Object, ByVal pUseSingleTableView As Object)
            ' This uses a Nothing state, so overlapping requests cannot be matched by state in the
            ' event.
            Me.VendorReportPeerGroupPriceOverrideAsync(pPeerGroupIDs, pStartDate, pEndDate, pUseSingleTableView, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub VendorReportPeerGroupPriceOverrideAsync(ByVal pPeerGroupIDs As String, ByVal pStartDate As Object, ByVal pEndDate As Object, ByVal pUseSingleTableView As Object, ByVal userState As Object)
            ' This creates the completion delegate only on the first Async call.
            If (Me.VendorReportPeerGroupPriceOverrideOperationCompleted Is Nothing) Then
                Me.VendorReportPeerGroupPriceOverrideOperationCompleted = AddressOf Me.OnVendorReportPeerGroupPriceOverrideOperationCompleted
            End If
            ' The callback receives this userState back, and CancelAsync can use the same object
            ' to cancel the request.
            Me.InvokeAsync("VendorReportPeerGroupPriceOverride", New Object() {pPeerGroupIDs, pStartDate, pEndDate, pUseSingleTableView}, Me.VendorReportPeerGroupPriceOverrideOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This converts the library's completion into the PriceOverride completed event.
        ''' </summary>
        Private Sub OnVendorReportPeerGroupPriceOverrideOperationCompleted(ByVal arg As Object)
            ' When no handler is registered, the completion and any error are dropped.
            If (Not (Me.VendorReportPeerGroupPriceOverrideCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded unchanged to subscribers.
                RaiseEvent VendorReportPeerGroupPriceOverrideCompleted(Me, New VendorReportPeerGroupPriceOverrideCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/VendorReportPeerGroupPricing", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function VendorReportPeerGroupPricing(ByVal pPeerGroupIDs As String, ByVal pStartDate As Object, ByVal pEndDate As Object, ByVal pUseSingleTableView As Object) As String
            ' This uses the same argument shape as the price override report but a different
            ' operation name, which selects different metadata and a different SOAP action.
            Dim results() As Object = Me.Invoke("VendorReportPeerGroupPricing", New Object() {pPeerGroupIDs, pStartDate, pEndDate, pUseSingleTableView})
            ' This returns element 0, the report string.
            Return CType(results(0), String)
        End Function
        
        '''<remarks/>
        Public Function BeginVendorReportPeerGroupPricing(ByVal pPeerGroupIDs As String, ByVal pStartDate As Object, ByVal pEndDate As Object, ByVal pUseSingleTableView As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The name string must match VendorReportPeerGroupPricing for the metadata lookup to
            ' succeed.
            Return Me.BeginInvoke("VendorReportPeerGroupPricing", New Object() {pPeerGroupIDs, pStartDate, pEndDate, pUseSingleTableView}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndVendorReportPeerGroupPricing(ByVal asyncResult As System.IAsyncResult) As String
            ' This blocks if needed and rethrows any fault; the IAsyncResult must come from the
            ' matching Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub VendorReportPeerGroupPricingAsync(ByVal pPeerGroupIDs As String, ByVal pStartDate As Object, ByVal pEndDate As Object, ByVal pUseSingleTableView As Object)
            ' This forwards with Nothing as the state object.
            Me.VendorReportPeerGroupPricingAsync(pPeerGroupIDs, pStartDate, pEndDate, pUseSingleTableView, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub VendorReportPeerGroupPricingAsync(ByVal pPeerGroupIDs As String, ByVal pStartDate As Object, ByVal pEndDate As Object, ByVal pUseSingleTableView As Object, ByVal userState As Object)
            ' The completion delegate is created once and then reused for later Async pricing
            ' calls on this instance.
            If (Me.VendorReportPeerGroupPricingOperationCompleted Is Nothing) Then
                Me.VendorReportPeerGroupPricingOperationCompleted = AddressOf Me.OnVendorReportPeerGroupPricingOperationCompleted
            End If
            ' The four arguments are sent in signature order, and completion is delivered on the
            ' captured synchronization context along with the given userState.
            Me.InvokeAsync("VendorReportPeerGroupPricing", New Object() {pPeerGroupIDs, pStartDate, pEndDate, pUseSingleTableView}, Me.VendorReportPeerGroupPricingOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
