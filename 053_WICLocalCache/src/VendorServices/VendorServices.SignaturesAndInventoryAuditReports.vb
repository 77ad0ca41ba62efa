' Wraps a remote SOAP service so callers can save and fetch user signature images, list the users
' who have one, store vendor communications, and load, report on or delete inventory audits,
' redeemed vouchers, follow-ups and peer-group options. Each operation runs through the base
' SoapHttpClientProtocol in up to three ways: a blocking call through Invoke, a Begin/End pair
' through BeginInvoke and EndInvoke, or an event-driven call. In the event-driven form, the Async
' overload starts InvokeAsync, and a private On...Completed handler turns the finished call into a
' typed completed event. Every reply shown here is read from the first slot of the returned object
' array and handed back as a String, so parsing is left to the caller. The event-driven calls
' share only a cached completion delegate and an event per operation on the instance.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Namespace VendorServices
    
    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Function EndGetInvAudit_ChangeExcludeList(ByVal asyncResult As System.IAsyncResult) As String
            ' Needs the IAsyncResult returned by the matching Begin call for this operation;
            ' EndInvoke waits for the reply if it has not yet arrived and rethrows any transport
            ' error or SOAP fault here rather than at the Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The service's return value sits at index 0 of the results array; if the reply
            ' carried no value, the cast gives Nothing rather than an empty string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetInvAudit_ChangeExcludeListAsync(ByVal invAuditID As Integer, ByVal includeList As String, ByVal excludeList As String)
            ' Passing Nothing as the user state means the completed event carries no caller token,
            ' so a caller running several of these at once cannot tell the replies apart by
            ' UserState.
            Me.GetInvAudit_ChangeExcludeListAsync(invAuditID, includeList, excludeList, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetInvAudit_ChangeExcludeListAsync(ByVal invAuditID As Integer, ByVal includeList As String, ByVal excludeList As String, ByVal userState As Object)
            ' The completion delegate is created once, on the first asynchronous call, and the
            ' same instance is reused for every later call on this proxy.
            If (Me.GetInvAudit_ChangeExcludeListOperationCompleted Is Nothing) Then
                Me.GetInvAudit_ChangeExcludeListOperationCompleted = AddressOf Me.OnGetInvAudit_ChangeExcludeListOperationCompleted
            End If
            ' The base class finds this operation's SOAP metadata by the method name given as the
            ' string, so the string must match that method's name exactly; the array supplies the
            ' arguments in that method's declared parameter order.
            Me.InvokeAsync("GetInvAudit_ChangeExcludeList", New Object() {invAuditID, includeList, excludeList}, Me.GetInvAudit_ChangeExcludeListOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when InvokeAsync finishes. arg arrives as Object only because of the delegate's
        ''' signature, and it is cast back to InvokeCompletedEventArgs.
        ''' </summary>
        Private Sub OnGetInvAudit_ChangeExcludeListOperationCompleted(ByVal arg As Object)
            ' GetInvAudit_ChangeExcludeListCompletedEvent is the hidden delegate field behind the
            ' event; checking it skips building event arguments when no handler is subscribed.
            If (Not (Me.GetInvAudit_ChangeExcludeListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied from the generic arguments
                ' into the operation-specific type, so handlers should look at Error and Cancelled
                ' before using the reply.
                RaiseEvent GetInvAudit_ChangeExcludeListCompleted(Me, New GetInvAudit_ChangeExcludeListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveUserSignature", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function SaveUserSignature(ByVal pUserID As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal pContents() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal pSHA512Hash() As Byte, ByVal pModifyUserId As String) As String
            ' Blocks the calling thread until the service answers, and a fault or network failure
            ' surfaces as an exception from this line. Both byte arrays travel as base64 text,
            ' which grows them by about a third: a 64-byte array, the size of a SHA-512 digest,
            ' becomes 88 characters, 22 groups of three bytes at four characters each.
            Dim results() As Object = Me.Invoke("SaveUserSignature", New Object() {pUserID, pContents, pSHA512Hash, pModifyUserId})
            ' Index 0 holds the service's return value; no out or ByRef values come back for this
            ' operation.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveUserSignature(ByVal pUserID As String, ByVal pContents() As Byte, ByVal pSHA512Hash() As Byte, ByVal pModifyUserId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once without waiting. callback runs when the reply arrives, and
            ' asyncState comes back to the caller through the AsyncState of the returned
            ' IAsyncResult.
            Return Me.BeginInvoke("SaveUserSignature", New Object() {pUserID, pContents, pSHA512Hash, pModifyUserId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveUserSignature(ByVal asyncResult As System.IAsyncResult) As String
            ' Only an IAsyncResult from BeginSaveUserSignature belongs here; any fault raised by
            ' the service during the Begin call is thrown from this line.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveUserSignatureAsync(ByVal pUserID As String, ByVal pContents() As Byte, ByVal pSHA512Hash() As Byte, ByVal pModifyUserId As String)
            ' Forwards with no user state, so the completed event's UserState will be Nothing.
            Me.SaveUserSignatureAsync(pUserID, pContents, pSHA512Hash, pModifyUserId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveUserSignatureAsync(ByVal pUserID As String, ByVal pContents() As Byte, ByVal pSHA512Hash() As Byte, ByVal pModifyUserId As String, ByVal userState As Object)
            ' The delegate is built once and cached on the instance, so repeated saves do not each
            ' allocate a new callback.
            If (Me.SaveUserSignatureOperationCompleted Is Nothing) Then
                Me.SaveUserSignatureOperationCompleted = AddressOf Me.OnSaveUserSignatureOperationCompleted
            End If
            ' The four values are serialized in position against the parameter list of
            ' SaveUserSignature, so their order here must match that signature.
            Me.InvokeAsync("SaveUserSignature", New Object() {pUserID, pContents, pSHA512Hash, pModifyUserId}, Me.SaveUserSignatureOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveUserSignatureOperationCompleted(ByVal arg As Object)
            ' Raising the event is skipped entirely when no handler is attached, and the result of
            ' the call is then dropped.
            If (Not (Me.SaveUserSignatureCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The new arguments object copies UserState unchanged, which lets a handler match
                ' this completion to the userState passed when the call was started.
                RaiseEvent SaveUserSignatureCompleted(Me, New SaveUserSignatureCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetUserSignature", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetUserSignature(ByVal pUserIDs As String, ByVal pLoadImageData As Object) As String
            ' pLoadImageData is declared as Object, so the runtime type of whatever value is
            ' passed decides how it is written into the request. The reply is a single string
            ' whatever value is passed.
            Dim results() As Object = Me.Invoke("GetUserSignature", New Object() {pUserIDs, pLoadImageData})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetUserSignature(ByVal pUserIDs As String, ByVal pLoadImageData As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two values, in the same order as the blocking call; no work happens on the
            ' calling thread beyond sending the request.
            Return Me.BeginInvoke("GetUserSignature", New Object() {pUserIDs, pLoadImageData}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetUserSignature(ByVal asyncResult As System.IAsyncResult) As String
            ' Pairs with BeginGetUserSignature only, and the string at index 0 is returned
            ' unchanged.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetUserSignatureAsync(ByVal pUserIDs As String, ByVal pLoadImageData As Object)
            ' The convenience overload leaves the user state empty.
            Me.GetUserSignatureAsync(pUserIDs, pLoadImageData, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetUserSignatureAsync(ByVal pUserIDs As String, ByVal pLoadImageData As Object, ByVal userState As Object)
            ' The handler delegate is assigned lazily and then kept for the life of this proxy
            ' instance.
            If (Me.GetUserSignatureOperationCompleted Is Nothing) Then
                Me.GetUserSignatureOperationCompleted = AddressOf Me.OnGetUserSignatureOperationCompleted
            End If
            ' Completion is reported through OnGetUserSignatureOperationCompleted, which raises
            ' GetUserSignatureCompleted.
            Me.InvokeAsync("GetUserSignature", New Object() {pUserIDs, pLoadImageData}, Me.GetUserSignatureOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetUserSignatureOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the reply is discarded and nothing is raised.
            If (Not (Me.GetUserSignatureCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event is raised from the completion callback that InvokeAsync invokes, not
                ' from the thread that started the call.
                RaiseEvent GetUserSignatureCompleted(Me, New GetUserSignatureCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetHasSignatureUserIDs", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetHasSignatureUserIDs() As String
            ' New Object(-1) {} has an upper bound of -1, which makes a zero-length array, since
            ' this operation sends no parameters; the request body is just the wrapper element for
            ' the operation.
            Dim results() As Object = Me.Invoke("GetHasSignatureUserIDs", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetHasSignatureUserIDs(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The empty argument array matches the parameterless blocking method, and only the
            ' callback and state are supplied.
            Return Me.BeginInvoke("GetHasSignatureUserIDs", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetHasSignatureUserIDs(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Reads the single string reply once the asynchronous call has completed.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetHasSignatureUserIDsAsync()
            ' Starts the call with no user state, so the completed event's UserState is Nothing.
            Me.GetHasSignatureUserIDsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetHasSignatureUserIDsAsync(ByVal userState As Object)
            ' The completion delegate is cached on first use, as with every other operation in
            ' this class.
            If (Me.GetHasSignatureUserIDsOperationCompleted Is Nothing) Then
                Me.GetHasSignatureUserIDsOperationCompleted = AddressOf Me.OnGetHasSignatureUserIDsOperationCompleted
            End If
            ' The same empty argument array is used here as in the blocking and Begin forms.
            Me.InvokeAsync("GetHasSignatureUserIDs", New Object(-1) {}, Me.GetHasSignatureUserIDsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetHasSignatureUserIDsOperationCompleted(ByVal arg As Object)
            ' The event arguments are built only when at least one handler is listening.
            If (Not (Me.GetHasSignatureUserIDsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetHasSignatureUserIDsCompleted(Me, New GetHasSignatureUserIDsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveVendorCommunication", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function SaveVendorCommunication(ByVal xml As String) As String
            ' The xml argument is sent as an ordinary string element, so any markup it contains is
            ' escaped as text inside the SOAP body rather than embedded as XML nodes.
            Dim results() As Object = Me.Invoke("SaveVendorCommunication", New Object() {xml})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveVendorCommunication(ByVal xml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same single string argument and returns without waiting for the service.
            Return Me.BeginInvoke("SaveVendorCommunication", New Object() {xml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveVendorCommunication(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Any fault from saving the communication is rethrown here, and the reply string is
            ' otherwise returned as received.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveVendorCommunicationAsync(ByVal xml As String)
            ' Forwards with Nothing as the user state.
            Me.SaveVendorCommunicationAsync(xml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveVendorCommunicationAsync(ByVal xml As String, ByVal userState As Object)
            If (Me.SaveVendorCommunicationOperationCompleted Is Nothing) Then
                ' Assigned only when still Nothing, so one delegate serves all later calls on this
                ' instance.
                Me.SaveVendorCommunicationOperationCompleted = AddressOf Me.OnSaveVendorCommunicationOperationCompleted
            End If
            ' Routes completion to OnSaveVendorCommunicationOperationCompleted.
            Me.InvokeAsync("SaveVendorCommunication", New Object() {xml}, Me.SaveVendorCommunicationOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveVendorCommunicationOperationCompleted(ByVal arg As Object)
            ' Skips building arguments and raising the event when nothing has subscribed to
            ' SaveVendorCommunicationCompleted.
            If (Not (Me.SaveVendorCommunicationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveVendorCommunicationCompleted(Me, New SaveVendorCommunicationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/LoadInventoryAuditVisitSummary", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function LoadInventoryAuditVisitSummary(ByVal vendorID As String, ByVal InvAuditID As Integer) As String
            ' With the wrapped, literal style set on this method, each parameter name becomes an
            ' element name inside the request, so renaming vendorID or InvAuditID here changes the
            ' message the service receives.
            Dim results() As Object = Me.Invoke("LoadInventoryAuditVisitSummary", New Object() {vendorID, InvAuditID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginLoadInventoryAuditVisitSummary(ByVal vendorID As String, ByVal InvAuditID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The two arguments must stay in the same order as in LoadInventoryAuditVisitSummary
            ' for them to serialize against the right parameters.
            Return Me.BeginInvoke("LoadInventoryAuditVisitSummary", New Object() {vendorID, InvAuditID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndLoadInventoryAuditVisitSummary(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the summary string from slot 0 of the results.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub LoadInventoryAuditVisitSummaryAsync(ByVal vendorID As String, ByVal InvAuditID As Integer)
            ' The two-argument form simply adds a Nothing user state.
            Me.LoadInventoryAuditVisitSummaryAsync(vendorID, InvAuditID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LoadInventoryAuditVisitSummaryAsync(ByVal vendorID As String, ByVal InvAuditID As Integer, ByVal userState As Object)
            ' The cached delegate is created only on the first asynchronous call for this
            ' operation.
            If (Me.LoadInventoryAuditVisitSummaryOperationCompleted Is Nothing) Then
                Me.LoadInventoryAuditVisitSummaryOperationCompleted = AddressOf Me.OnLoadInventoryAuditVisitSummaryOperationCompleted
            End If
            ' The reply reaches OnLoadInventoryAuditVisitSummaryOperationCompleted rather than the
            ' caller.
            Me.InvokeAsync("LoadInventoryAuditVisitSummary", New Object() {vendorID, InvAuditID}, Me.LoadInventoryAuditVisitSummaryOperationCompleted, userState)
        End Sub
        
        Private Sub OnLoadInventoryAuditVisitSummaryOperationCompleted(ByVal arg As Object)
            ' No subscriber means no event arguments are built and the reply is not delivered
            ' anywhere.
            If (Not (Me.LoadInventoryAuditVisitSummaryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LoadInventoryAuditVisitSummaryCompleted(Me, New LoadInventoryAuditVisitSummaryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetInvAudit_Report", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetInvAudit_Report(ByVal InvAuditID As Integer) As String
            ' Takes a single integer, sent as the InvAuditID element of the request, and returns
            ' the report as a string.
            Dim results() As Object = Me.Invoke("GetInvAudit_Report", New Object() {InvAuditID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetInvAudit_Report(ByVal InvAuditID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same single argument, with the callback and state passed through to BeginInvoke.
            Return Me.BeginInvoke("GetInvAudit_Report", New Object() {InvAuditID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetInvAudit_Report(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Pairs only with BeginGetInvAudit_Report.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetInvAudit_ReportAsync(ByVal InvAuditID As Integer)
            ' Starts the report call with no user state.
            Me.GetInvAudit_ReportAsync(InvAuditID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetInvAudit_ReportAsync(ByVal InvAuditID As Integer, ByVal userState As Object)
            ' Lazy, one-time creation of the completion delegate for this operation.
            If (Me.GetInvAudit_ReportOperationCompleted Is Nothing) Then
                Me.GetInvAudit_ReportOperationCompleted = AddressOf Me.OnGetInvAudit_ReportOperationCompleted
            End If
            ' Completion is handled by OnGetInvAudit_ReportOperationCompleted.
            Me.InvokeAsync("GetInvAudit_Report", New Object() {InvAuditID}, Me.GetInvAudit_ReportOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetInvAudit_ReportOperationCompleted(ByVal arg As Object)
            ' The event arguments are created only if GetInvAudit_ReportCompleted has a handler.
            If (Not (Me.GetInvAudit_ReportCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetInvAudit_ReportCompleted(Me, New GetInvAudit_ReportCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/DeleteInvAudit", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function DeleteInvAudit(ByVal OccurenceID As Integer, ByVal InvAuditID As Integer) As String
            ' Both integers are sent even though the operation's name mentions only the audit;
            ' their order, OccurenceID first, must match the parameter order of this method.
            Dim results() As Object = Me.Invoke("DeleteInvAudit", New Object() {OccurenceID, InvAuditID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteInvAudit(ByVal OccurenceID As Integer, ByVal InvAuditID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same argument order as the blocking DeleteInvAudit.
            Return Me.BeginInvoke("DeleteInvAudit", New Object() {OccurenceID, InvAuditID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteInvAudit(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Any fault raised by the delete surfaces as an exception at this line rather than in
            ' the returned string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteInvAuditAsync(ByVal OccurenceID As Integer, ByVal InvAuditID As Integer)
            ' Forwards with Nothing as the user state.
            Me.DeleteInvAuditAsync(OccurenceID, InvAuditID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteInvAuditAsync(ByVal OccurenceID As Integer, ByVal InvAuditID As Integer, ByVal userState As Object)
            ' The completion delegate is assigned once and then reused.
            If (Me.DeleteInvAuditOperationCompleted Is Nothing) Then
                Me.DeleteInvAuditOperationCompleted = AddressOf Me.OnDeleteInvAuditOperationCompleted
            End If
            ' The delete's outcome reaches the caller only through the DeleteInvAuditCompleted
            ' event.
            Me.InvokeAsync("DeleteInvAudit", New Object() {OccurenceID, InvAuditID}, Me.DeleteInvAuditOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteInvAuditOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the delete still runs on the service, but its reply is
            ' ignored.
            If (Not (Me.DeleteInvAuditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteInvAuditCompleted(Me, New DeleteInvAuditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/LoadInventoryAuditVouchesRedeemed", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function LoadInventoryAuditVouchesRedeemed(ByVal vendorID As String, ByVal StartDate As Date, ByVal EndDate As Date) As String
            ' The two Date values are written as XML dateTime text. Whether a time-zone offset is
            ' included follows each value's Kind: Local values carry an offset, Utc values carry a
            ' Z suffix, and Unspecified values carry neither.
            Dim results() As Object = Me.Invoke("LoadInventoryAuditVouchesRedeemed", New Object() {vendorID, StartDate, EndDate})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginLoadInventoryAuditVouchesRedeemed(ByVal vendorID As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same three values are passed in the same order as in the blocking call.
            Return Me.BeginInvoke("LoadInventoryAuditVouchesRedeemed", New Object() {vendorID, StartDate, EndDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndLoadInventoryAuditVouchesRedeemed(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the redeemed-voucher reply string from index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub LoadInventoryAuditVouchesRedeemedAsync(ByVal vendorID As String, ByVal StartDate As Date, ByVal EndDate As Date)
            ' Forwards with no user state.
            Me.LoadInventoryAuditVouchesRedeemedAsync(vendorID, StartDate, EndDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LoadInventoryAuditVouchesRedeemedAsync(ByVal vendorID As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal userState As Object)
            ' The cached delegate keeps the date-range calls from allocating a new callback each
            ' time.
            If (Me.LoadInventoryAuditVouchesRedeemedOperationCompleted Is Nothing) Then
                Me.LoadInventoryAuditVouchesRedeemedOperationCompleted = AddressOf Me.OnLoadInventoryAuditVouchesRedeemedOperationCompleted
            End If
            ' Completion is handled by OnLoadInventoryAuditVouchesRedeemedOperationCompleted.
            Me.InvokeAsync("LoadInventoryAuditVouchesRedeemed", New Object() {vendorID, StartDate, EndDate}, Me.LoadInventoryAuditVouchesRedeemedOperationCompleted, userState)
        End Sub
        
        Private Sub OnLoadInventoryAuditVouchesRedeemedOperationCompleted(ByVal arg As Object)
            ' The event is raised only if something has subscribed.
            If (Not (Me.LoadInventoryAuditVouchesRedeemedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LoadInventoryAuditVouchesRedeemedCompleted(Me, New LoadInventoryAuditVouchesRedeemedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorFollowupCollectionFromID", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVendorFollowupCollectionFromID(ByVal ID As Integer) As String
            ' The single integer is sent under the element name ID, and the follow-up collection
            ' comes back as one string.
            Dim results() As Object = Me.Invoke("GetVendorFollowupCollectionFromID", New Object() {ID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetVendorFollowupCollectionFromID(ByVal ID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of the follow-up lookup, with the same single argument.
            Return Me.BeginInvoke("GetVendorFollowupCollectionFromID", New Object() {ID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVendorFollowupCollectionFromID(ByVal asyncResult As System.IAsyncResult) As String
            ' Pairs only with BeginGetVendorFollowupCollectionFromID.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVendorFollowupCollectionFromIDAsync(ByVal ID As Integer)
            ' Forwards with Nothing as the user state.
            Me.GetVendorFollowupCollectionFromIDAsync(ID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVendorFollowupCollectionFromIDAsync(ByVal ID As Integer, ByVal userState As Object)
            ' One completion delegate is kept per proxy instance for this operation.
            If (Me.GetVendorFollowupCollectionFromIDOperationCompleted Is Nothing) Then
                Me.GetVendorFollowupCollectionFromIDOperationCompleted = AddressOf Me.OnGetVendorFollowupCollectionFromIDOperationCompleted
            End If
            ' The reply is delivered through
            ' OnGetVendorFollowupCollectionFromIDOperationCompleted.
            Me.InvokeAsync("GetVendorFollowupCollectionFromID", New Object() {ID}, Me.GetVendorFollowupCollectionFromIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVendorFollowupCollectionFromIDOperationCompleted(ByVal arg As Object)
            ' Event arguments are built only for an attached handler.
            If (Not (Me.GetVendorFollowupCollectionFromIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVendorFollowupCollectionFromIDCompleted(Me, New GetVendorFollowupCollectionFromIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetPeerGroupAssessmentOptions", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetPeerGroupAssessmentOptions(ByVal PeerGroup As Integer) As String
            ' PeerGroup is sent as an integer element, and the available assessment options come
            ' back as one string.
            Dim results() As Object = Me.Invoke("GetPeerGroupAssessmentOptions", New Object() {PeerGroup})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetPeerGroupAssessmentOptions(ByVal PeerGroup As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking, and the result is collected later with
            ' EndGetPeerGroupAssessmentOptions.
            Return Me.BeginInvoke("GetPeerGroupAssessmentOptions", New Object() {PeerGroup}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetPeerGroupAssessmentOptions(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any fault from the call, or else returns the string in slot 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetPeerGroupAssessmentOptionsAsync(ByVal PeerGroup As Integer)
            ' Starts the event-driven form with no user state, so the completed event's UserState
            ' will be Nothing.
            Me.GetPeerGroupAssessmentOptionsAsync(PeerGroup, Nothing)
        End Sub
        
    End Class
    
End Namespace
