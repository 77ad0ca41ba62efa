' Client-side calls for remote SOAP operations on food distribution items, food check bundles,
' partnership owners and corporate parents, plus several report list queries. Most operations come
' in three forms: a blocking call, a Begin/End pair, and an event-based Async call. Every form
' packs its arguments into an Object array in declaration order and passes it, with the operation
' name, to the inherited SoapHttpClientProtocol machinery, which reads the SOAP and compression
' attributes from the public method of that name. The blocking and End methods return the first
' element of the response array as a String, except the DeleteReturnedCheckBundle pair, which
' return nothing. The Async overloads create a completion delegate on first use, store it in a
' per-operation field, and reuse it; the matching private On...Completed handler turns the
' framework's InvokeCompletedEventArgs into that operation's own completed event.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VendorServices
    
    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Overloads Sub DeleteFoodDistributionItemAsync(ByVal foodDistributionItemXml As String)
            ' Passing Nothing as userState makes the completed event's UserState Nothing, so a
            ' caller starting several deletes at once cannot tell their completions apart by
            ' state; use the two-argument overload for that.
            Me.DeleteFoodDistributionItemAsync(foodDistributionItemXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteFoodDistributionItemAsync(ByVal foodDistributionItemXml As String, ByVal userState As Object)
            ' The completion delegate is built only on first use and kept in this field, so later
            ' calls reuse one SendOrPostCallback instead of allocating a new delegate per request.
            If (Me.DeleteFoodDistributionItemOperationCompleted Is Nothing) Then
                Me.DeleteFoodDistributionItemOperationCompleted = AddressOf Me.OnDeleteFoodDistributionItemOperationCompleted
            End If
            ' InvokeAsync returns at once and the request runs in the background. The framework
            ' later calls the stored delegate, posted through the synchronization context captured
            ' when this call started, which is the UI thread in a forms app. The userState also
            ' identifies the call to CancelAsync, so overlapping calls should pass distinct state
            ' objects.
            Me.InvokeAsync("DeleteFoodDistributionItem", New Object() {foodDistributionItemXml}, Me.DeleteFoodDistributionItemOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when an asynchronous DeleteFoodDistributionItem finishes, whether it succeeded,
        ''' failed or was cancelled. The outcome reaches callers only through the
        ''' DeleteFoodDistributionItemCompleted event.
        ''' </summary>
        Private Sub OnDeleteFoodDistributionItemOperationCompleted(ByVal arg As Object)
            ' DeleteFoodDistributionItemCompletedEvent is the hidden backing field Visual Basic
            ' creates for the event. When no handler is attached it is Nothing, and the result,
            ' including any server error, is dropped without being raised.
            If (Not (Me.DeleteFoodDistributionItemCompletedEvent) Is Nothing) Then
                ' The framework hands over the completion data typed as Object, so it is cast back
                ' to reach Results, Error, Cancelled and UserState.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array is handed to the operation-specific args type along with
                ' the error, the cancel flag and the caller's userState, so a handler can match
                ' the completion to the call that started it.
                RaiseEvent DeleteFoodDistributionItemCompleted(Me, New DeleteFoodDistributionItemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveFoodDistributionItem", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function SaveFoodDistributionItem(ByVal foodDistributionItemXml As String) As String
            ' Invoke blocks until the response arrives, and a server fault surfaces here as a
            ' SoapException. The name string must match this method's name exactly, because the
            ' base class uses it to find the method whose SoapDocumentMethod and compression
            ' attributes describe the message.
            Dim results() As Object = Me.Invoke("SaveFoodDistributionItem", New Object() {foodDistributionItemXml})
            ' With the wrapped literal style the response carries a single return value, so
            ' results(0) is the returned XML text, passed back as is.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveFoodDistributionItem(ByVal foodDistributionItemXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same SaveFoodDistributionItem request without blocking. The callback runs
            ' on completion, and asyncState is available on the returned IAsyncResult. Only the
            ' method name is passed, so the attributes on SaveFoodDistributionItem, including
            ' CompressionSoapExtensionAttribute, govern this path too.
            Return Me.BeginInvoke("SaveFoodDistributionItem", New Object() {foodDistributionItemXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveFoodDistributionItem(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the request is still running and rethrows any transport or SOAP
            ' error, so failures on the Begin path appear here rather than in the callback. Pass
            ' it the IAsyncResult that BeginSaveFoodDistributionItem returned on this same proxy
            ' instance.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveFoodDistributionItemAsync(ByVal foodDistributionItemXml As String)
            ' Forwards with a Nothing userState. The save result arrives later through
            ' SaveFoodDistributionItemCompleted, not as a return value.
            Me.SaveFoodDistributionItemAsync(foodDistributionItemXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveFoodDistributionItemAsync(ByVal foodDistributionItemXml As String, ByVal userState As Object)
            ' Each operation has its own delegate field, so SaveFoodDistributionItem completions
            ' are routed only to this handler and never to another operation's event.
            If (Me.SaveFoodDistributionItemOperationCompleted Is Nothing) Then
                Me.SaveFoodDistributionItemOperationCompleted = AddressOf Me.OnSaveFoodDistributionItemOperationCompleted
            End If
            ' This argument array, like those in the blocking and Begin methods, must hold the
            ' same values in the same order as the attributed SaveFoodDistributionItem parameters,
            ' since they are serialized by position.
            Me.InvokeAsync("SaveFoodDistributionItem", New Object() {foodDistributionItemXml}, Me.SaveFoodDistributionItemOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the event-based save; it runs once per
        ''' SaveFoodDistributionItemAsync call.
        ''' </summary>
        Private Sub OnSaveFoodDistributionItemOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the returned string is discarded. Attach
            ' SaveFoodDistributionItemCompleted before calling the Async overload if the result is
            ' needed.
            If (Not (Me.SaveFoodDistributionItemCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' When the call failed, Error holds the exception, and Cancelled is True after
                ' CancelAsync with the matching userState. Handlers should check both before using
                ' the result.
                RaiseEvent SaveFoodDistributionItemCompleted(Me, New SaveFoodDistributionItemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetFoodCheckBundle", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetFoodCheckBundle(ByVal returnedCheckBundleId As Integer) As String
            ' The Integer id is sent as is: for returnedCheckBundleId = 42, the request carries 42
            ' as its only parameter. Nothing on this side checks the range, so zero or negative
            ' ids reach the server unchanged.
            Dim results() As Object = Me.Invoke("GetFoodCheckBundle", New Object() {returnedCheckBundleId})
            ' Converting a Nothing element with CType to String gives Nothing, so callers should
            ' be ready for Nothing when no bundle value comes back.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFoodCheckBundle(ByVal returnedCheckBundleId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The boxed Integer is the only request parameter. Inside the callback, asyncState can
            ' be read back from the IAsyncResult.
            Return Me.BeginInvoke("GetFoodCheckBundle", New Object() {returnedCheckBundleId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFoodCheckBundle(ByVal asyncResult As System.IAsyncResult) As String
            ' Call this once per Begin call. It returns the same String that GetFoodCheckBundle
            ' would return synchronously for that id.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFoodCheckBundleAsync(ByVal returnedCheckBundleId As Integer)
            ' Starts the fetch with no userState, so the completed event cannot distinguish
            ' overlapping fetches.
            Me.GetFoodCheckBundleAsync(returnedCheckBundleId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFoodCheckBundleAsync(ByVal returnedCheckBundleId As Integer, ByVal userState As Object)
            ' The delegate field is set at most once per proxy instance and then reused for every
            ' later GetFoodCheckBundleAsync call.
            If (Me.GetFoodCheckBundleOperationCompleted Is Nothing) Then
                Me.GetFoodCheckBundleOperationCompleted = AddressOf Me.OnGetFoodCheckBundleOperationCompleted
            End If
            ' The id is boxed into the array just as in the blocking and Begin calls, so all three
            ' paths send identical requests.
            Me.InvokeAsync("GetFoodCheckBundle", New Object() {returnedCheckBundleId}, Me.GetFoodCheckBundleOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFoodCheckBundleOperationCompleted(ByVal arg As Object)
            ' A handler attached after the call starts still receives the event if it is attached
            ' before completion, because the backing field is read only here, when the call
            ' completes.
            If (Not (Me.GetFoodCheckBundleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' GetFoodCheckBundleCompletedEventArgs receives the full Results array, whose
                ' first element is the bundle string.
                RaiseEvent GetFoodCheckBundleCompleted(Me, New GetFoodCheckBundleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveFoodCheckBundle", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function SaveFoodCheckBundle(ByVal foodCheckBundleXml As String, ByVal eventType As String, ByVal description As String, ByVal startDate As Date) As String
            ' Four values are sent in this order: bundle XML, eventType, description, startDate.
            ' Swapping the two String arguments would still compile but send each value under the
            ' other parameter's name. startDate is serialized as an XML dateTime.
            Dim results() As Object = Me.Invoke("SaveFoodCheckBundle", New Object() {foodCheckBundleXml, eventType, description, startDate})
            ' The reply from the save is returned as a String without interpretation.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveFoodCheckBundle(ByVal foodCheckBundleXml As String, ByVal eventType As String, ByVal description As String, ByVal startDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same four-element array as SaveFoodCheckBundle. A parameter added to the
            ' service must be added in the same position here, in the blocking call and in the
            ' Async overload.
            Return Me.BeginInvoke("SaveFoodCheckBundle", New Object() {foodCheckBundleXml, eventType, description, startDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveFoodCheckBundle(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any failure from the Begin path; otherwise it returns the same String the
            ' blocking save would.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveFoodCheckBundleAsync(ByVal foodCheckBundleXml As String, ByVal eventType As String, ByVal description As String, ByVal startDate As Date)
            ' Forwards all four values with Nothing as userState.
            Me.SaveFoodCheckBundleAsync(foodCheckBundleXml, eventType, description, startDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveFoodCheckBundleAsync(ByVal foodCheckBundleXml As String, ByVal eventType As String, ByVal description As String, ByVal startDate As Date, ByVal userState As Object)
            ' Same create-once pattern, with its own SaveFoodCheckBundleOperationCompleted field.
            If (Me.SaveFoodCheckBundleOperationCompleted Is Nothing) Then
                Me.SaveFoodCheckBundleOperationCompleted = AddressOf Me.OnSaveFoodCheckBundleOperationCompleted
            End If
            ' Starts the event-based save; the four values travel in the same order as in the
            ' blocking call, and the result arrives through SaveFoodCheckBundleCompleted.
            Me.InvokeAsync("SaveFoodCheckBundle", New Object() {foodCheckBundleXml, eventType, description, startDate}, Me.SaveFoodCheckBundleOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveFoodCheckBundleOperationCompleted(ByVal arg As Object)
            ' If nothing subscribes to SaveFoodCheckBundleCompleted, a failed save leaves no trace
            ' on the client.
            If (Not (Me.SaveFoodCheckBundleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The caller's userState passes through unchanged so concurrent saves can be told
                ' apart in the handler.
                RaiseEvent SaveFoodCheckBundleCompleted(Me, New SaveFoodCheckBundleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/DeleteReturnedCheckBundle", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Sub DeleteReturnedCheckBundle(ByVal foodCheckBundlesXml As String)
            ' This is a Sub, so the response array is not read. The call still blocks until the
            ' server answers and throws a SoapException on a fault. The plural-named
            ' foodCheckBundlesXml is sent as one string.
            Me.Invoke("DeleteReturnedCheckBundle", New Object() {foodCheckBundlesXml})
        End Sub
        
        '''<remarks/>
        Public Function BeginDeleteReturnedCheckBundle(ByVal foodCheckBundlesXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns the IAsyncResult to hand to EndDeleteReturnedCheckBundle; there is no result
            ' value to collect later.
            Return Me.BeginInvoke("DeleteReturnedCheckBundle", New Object() {foodCheckBundlesXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndDeleteReturnedCheckBundle(ByVal asyncResult As System.IAsyncResult)
            ' The array from EndInvoke is ignored, but calling this is still how the Begin path
            ' waits for completion and observes errors.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteReturnedCheckBundleAsync(ByVal foodCheckBundlesXml As String)
            ' Starts the delete with Nothing as userState.
            Me.DeleteReturnedCheckBundleAsync(foodCheckBundlesXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteReturnedCheckBundleAsync(ByVal foodCheckBundlesXml As String, ByVal userState As Object)
            ' Create-once delegate setup, kept in the DeleteReturnedCheckBundleOperationCompleted
            ' field.
            If (Me.DeleteReturnedCheckBundleOperationCompleted Is Nothing) Then
                Me.DeleteReturnedCheckBundleOperationCompleted = AddressOf Me.OnDeleteReturnedCheckBundleOperationCompleted
            End If
            ' The single XML string is the only argument; completion is reported through
            ' DeleteReturnedCheckBundleCompleted.
            Me.InvokeAsync("DeleteReturnedCheckBundle", New Object() {foodCheckBundlesXml}, Me.DeleteReturnedCheckBundleOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteReturnedCheckBundleOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the outcome of the asynchronous delete, including any error,
            ' is not reported anywhere.
            If (Not (Me.DeleteReturnedCheckBundleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' This operation returns nothing, so the plain AsyncCompletedEventArgs is raised
                ' instead of a type carrying Results. Handlers see only Error, Cancelled and
                ' UserState.
                RaiseEvent DeleteReturnedCheckBundleCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/DeletePartnershipOwner", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function DeletePartnershipOwner(ByVal ownerid As Integer) As String
            ' ownerid is boxed as an Integer and sent as the only parameter; the String reply to
            ' the delete is taken from results(0).
            Dim results() As Object = Me.Invoke("DeletePartnershipOwner", New Object() {ownerid})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeletePartnershipOwner(ByVal ownerid As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of the owner delete; the matching EndDeletePartnershipOwner
            ' returns the reply String.
            Return Me.BeginInvoke("DeletePartnershipOwner", New Object() {ownerid}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeletePartnershipOwner(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any fault from the background request; the String result matches what the
            ' blocking call returns.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeletePartnershipOwnerAsync(ByVal ownerid As Integer)
            Me.DeletePartnershipOwnerAsync(ownerid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeletePartnershipOwnerAsync(ByVal ownerid As Integer, ByVal userState As Object)
            ' The DeletePartnershipOwnerOperationCompleted field holds the one delegate reused by
            ' every asynchronous owner delete on this instance.
            If (Me.DeletePartnershipOwnerOperationCompleted Is Nothing) Then
                Me.DeletePartnershipOwnerOperationCompleted = AddressOf Me.OnDeletePartnershipOwnerOperationCompleted
            End If
            ' Sends the same one-element array as the blocking call.
            Me.InvokeAsync("DeletePartnershipOwner", New Object() {ownerid}, Me.DeletePartnershipOwnerOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeletePartnershipOwnerOperationCompleted(ByVal arg As Object)
            ' Nothing is raised when no handler is attached to DeletePartnershipOwnerCompleted.
            If (Not (Me.DeletePartnershipOwnerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' DeletePartnershipOwnerCompletedEventArgs gets the Results array, so handlers can
                ' read the reply to the delete.
                RaiseEvent DeletePartnershipOwnerCompleted(Me, New DeletePartnershipOwnerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/DeleteCorporateParent", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function DeleteCorporateParent(ByVal CorporateParentID As Integer) As String
            ' CorporateParentID keeps its capitalised name. A value such as 7 is sent as the
            ' single element of {7}, and the reply String is results(0).
            Dim results() As Object = Me.Invoke("DeleteCorporateParent", New Object() {CorporateParentID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteCorporateParent(ByVal CorporateParentID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of the corporate parent delete; asyncState travels with the
            ' IAsyncResult.
            Return Me.BeginInvoke("DeleteCorporateParent", New Object() {CorporateParentID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteCorporateParent(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows failures from the Begin path and returns the reply String.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteCorporateParentAsync(ByVal CorporateParentID As Integer)
            Me.DeleteCorporateParentAsync(CorporateParentID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteCorporateParentAsync(ByVal CorporateParentID As Integer, ByVal userState As Object)
            ' Its own delegate field keeps corporate parent completions separate from the
            ' partnership owner ones.
            If (Me.DeleteCorporateParentOperationCompleted Is Nothing) Then
                Me.DeleteCorporateParentOperationCompleted = AddressOf Me.OnDeleteCorporateParentOperationCompleted
            End If
            ' Starts the delete in the background; the reply arrives through
            ' DeleteCorporateParentCompleted.
            Me.InvokeAsync("DeleteCorporateParent", New Object() {CorporateParentID}, Me.DeleteCorporateParentOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteCorporateParentOperationCompleted(ByVal arg As Object)
            ' Completions are discarded when DeleteCorporateParentCompleted has no handler.
            If (Not (Me.DeleteCorporateParentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed on unchanged to
                ' DeleteCorporateParentCompletedEventArgs.
                RaiseEvent DeleteCorporateParentCompleted(Me, New DeleteCorporateParentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetOutstandingApplicaitonListItems", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetOutstandingApplicaitonListItems() As String
            ' New Object(-1) {} is an array with upper bound -1, meaning zero elements, so the
            ' request carries no parameters. The operation name string must keep the exact
            ' spelling GetOutstandingApplicaitonListItems, because it is looked up as this
            ' method's name.
            Dim results() As Object = Me.Invoke("GetOutstandingApplicaitonListItems", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetOutstandingApplicaitonListItems(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin also passes the empty array; only callback and asyncState differ from the
            ' blocking call.
            Return Me.BeginInvoke("GetOutstandingApplicaitonListItems", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetOutstandingApplicaitonListItems(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the list String; errors from the background request are rethrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetOutstandingApplicaitonListItemsAsync()
            ' The parameterless overload only supplies Nothing as userState.
            Me.GetOutstandingApplicaitonListItemsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetOutstandingApplicaitonListItemsAsync(ByVal userState As Object)
            If (Me.GetOutstandingApplicaitonListItemsOperationCompleted Is Nothing) Then
                Me.GetOutstandingApplicaitonListItemsOperationCompleted = AddressOf Me.OnGetOutstandingApplicaitonListItemsOperationCompleted
            End If
            ' Same empty argument array; the list arrives through
            ' GetOutstandingApplicaitonListItemsCompleted.
            Me.InvokeAsync("GetOutstandingApplicaitonListItems", New Object(-1) {}, Me.GetOutstandingApplicaitonListItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetOutstandingApplicaitonListItemsOperationCompleted(ByVal arg As Object)
            ' An unsubscribed event means the fetched list is dropped.
            If (Not (Me.GetOutstandingApplicaitonListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args type receives the whole Results array, whose first element is the list
                ' String.
                RaiseEvent GetOutstandingApplicaitonListItemsCompleted(Me, New GetOutstandingApplicaitonListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorComplaintReportListItems", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetVendorComplaintReportListItems(ByVal fromDate As Date, ByVal toDate As Date) As String
            ' fromDate and toDate are sent as two XML dateTime values, in that order. Nothing here
            ' checks that fromDate is not later than toDate, so a reversed range reaches the
            ' server unchanged.
            Dim results() As Object = Me.Invoke("GetVendorComplaintReportListItems", New Object() {fromDate, toDate})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetVendorComplaintReportListItems(ByVal fromDate As Date, ByVal toDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two-date array as the blocking call; swapping the arguments would silently
            ' reverse the range.
            Return Me.BeginInvoke("GetVendorComplaintReportListItems", New Object() {fromDate, toDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVendorComplaintReportListItems(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any failure and returns the complaint report list String.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVendorComplaintReportListItemsAsync(ByVal fromDate As Date, ByVal toDate As Date)
            ' Forwards both dates with Nothing as userState.
            Me.GetVendorComplaintReportListItemsAsync(fromDate, toDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVendorComplaintReportListItemsAsync(ByVal fromDate As Date, ByVal toDate As Date, ByVal userState As Object)
            If (Me.GetVendorComplaintReportListItemsOperationCompleted Is Nothing) Then
                Me.GetVendorComplaintReportListItemsOperationCompleted = AddressOf Me.OnGetVendorComplaintReportListItemsOperationCompleted
            End If
            ' Starts the complaint report query in the background; results come through
            ' GetVendorComplaintReportListItemsCompleted.
            Me.InvokeAsync("GetVendorComplaintReportListItems", New Object() {fromDate, toDate}, Me.GetVendorComplaintReportListItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVendorComplaintReportListItemsOperationCompleted(ByVal arg As Object)
            ' No handler attached means the completion is ignored.
            If (Not (Me.GetVendorComplaintReportListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are wrapped in
                ' GetVendorComplaintReportListItemsCompletedEventArgs for the handler.
                RaiseEvent GetVendorComplaintReportListItemsCompleted(Me, New GetVendorComplaintReportListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorMonitoringReportListItems", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetVendorMonitoringReportListItems(ByVal fromDate As Date, ByVal toDate As Date) As String
            ' Same two-date shape as the complaint query, but it names the
            ' GetVendorMonitoringReportListItems operation, so that method's attributes drive the
            ' request.
            Dim results() As Object = Me.Invoke("GetVendorMonitoringReportListItems", New Object() {fromDate, toDate})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetVendorMonitoringReportListItems(ByVal fromDate As Date, ByVal toDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The date order in the array must match the attributed method's parameters: fromDate
            ' first, then toDate.
            Return Me.BeginInvoke("GetVendorMonitoringReportListItems", New Object() {fromDate, toDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVendorMonitoringReportListItems(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the monitoring report list String, or throws whatever error the background
            ' call hit.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVendorMonitoringReportListItemsAsync(ByVal fromDate As Date, ByVal toDate As Date)
            ' Forwards both dates with Nothing as userState.
            Me.GetVendorMonitoringReportListItemsAsync(fromDate, toDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVendorMonitoringReportListItemsAsync(ByVal fromDate As Date, ByVal toDate As Date, ByVal userState As Object)
            If (Me.GetVendorMonitoringReportListItemsOperationCompleted Is Nothing) Then
                Me.GetVendorMonitoringReportListItemsOperationCompleted = AddressOf Me.OnGetVendorMonitoringReportListItemsOperationCompleted
            End If
            ' The reply is delivered through GetVendorMonitoringReportListItemsCompleted, not
            ' returned.
            Me.InvokeAsync("GetVendorMonitoringReportListItems", New Object() {fromDate, toDate}, Me.GetVendorMonitoringReportListItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVendorMonitoringReportListItemsOperationCompleted(ByVal arg As Object)
            ' The event is raised only if at least one handler is attached.
            If (Not (Me.GetVendorMonitoringReportListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler receives the Results array along with the error, the cancel flag and
                ' the caller's userState.
                RaiseEvent GetVendorMonitoringReportListItemsCompleted(Me, New GetVendorMonitoringReportListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetAllUPCsWithDI", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetAllUPCsWithDI() As String
            ' Another parameterless operation: the empty array sends no parameters, and the whole
            ' list comes back as one String in results(0).
            Dim results() As Object = Me.Invoke("GetAllUPCsWithDI", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAllUPCsWithDI(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The empty argument array matches the parameterless blocking call.
            Return Me.BeginInvoke("GetAllUPCsWithDI", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAllUPCsWithDI(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows errors from the background request and returns the same String the blocking
            ' call would.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAllUPCsWithDIAsync()
            ' The parameterless overload passes Nothing as userState.
            Me.GetAllUPCsWithDIAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAllUPCsWithDIAsync(ByVal userState As Object)
            If (Me.GetAllUPCsWithDIOperationCompleted Is Nothing) Then
                Me.GetAllUPCsWithDIOperationCompleted = AddressOf Me.OnGetAllUPCsWithDIOperationCompleted
            End If
            ' Starts the request with no parameters; the result arrives through
            ' GetAllUPCsWithDICompleted.
            Me.InvokeAsync("GetAllUPCsWithDI", New Object(-1) {}, Me.GetAllUPCsWithDIOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllUPCsWithDIOperationCompleted(ByVal arg As Object)
            ' The result is discarded when no handler is attached.
            If (Not (Me.GetAllUPCsWithDICompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler receives the Results array, whose first element is the returned list
                ' String.
                RaiseEvent GetAllUPCsWithDICompleted(Me, New GetAllUPCsWithDICompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
