' Client-side SOAP calls to the food instrument web service: category and item limits, whether
' checks were issued today, direct-shipment searches and order notifications, instrument sets,
' voids, item-detail saves and fiscal redemption report data. Most operations come in four shapes:
' a blocking method over Invoke, a Begin/End pair over BeginInvoke and EndInvoke, and two ...Async
' overloads over InvokeAsync that report back through a private completion handler raising a typed
' Completed event. The operation name string given to Invoke, BeginInvoke and InvokeAsync must
' equal the blocking method's name. The base class reads that method's SOAP attributes and
' parameter list to build the message, so the Begin and Async forms depend on it. Each
' ...OperationCompleted delegate field is filled on first async use and then reused by later calls
' on the same instance.
Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FoodInstrumentServices

    Partial Public Class FoodInstrumentService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' The action URI is built by joining two literals with &amp; _, so an edit must keep the
        ''' joined text equal to the service's action. Literal use with the Wrapped style sends one
        ''' element named after the method, in the request namespace, with one child element per
        ''' parameter. The response is read from the response namespace.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetValidBaseFoodCategoryL" & _
            "imits", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtensionAttribute()> _
        Public Function GetValidBaseFoodCategoryLimits() As String
            ' New Object(-1) {} is an empty array, because an upper bound of -1 gives zero
            ' elements. That matches a web method that takes no parameters. Invoke returns the
            ' deserialized response values with the return value at index 0.
            Dim results() As Object = Me.Invoke("GetValidBaseFoodCategoryLimits", New Object(-1) {})
            ' A SOAP fault makes Invoke throw before this line, so reaching it means results(0)
            ' holds the service's string reply.
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' This starts the same call without blocking. The callback runs when the reply arrives,
        ''' and asyncState comes back as the AsyncState of the returned IAsyncResult.
        ''' </summary>
        Public Function BeginGetValidBaseFoodCategoryLimits(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetValidBaseFoodCategoryLimits", New Object(-1) {}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Must be given the IAsyncResult from BeginGetValidBaseFoodCategoryLimits. A failure of
        ''' the remote call surfaces as an exception here rather than in the callback.
        ''' </summary>
        Public Function EndGetValidBaseFoodCategoryLimits(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke hands back the same results array shape that Invoke does, so index 0 is
            ' again the return value.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Forwards Nothing as userState, so the Completed event reports no caller token for this
        ''' call.
        ''' </summary>
        Public Overloads Sub GetValidBaseFoodCategoryLimitsAsync()
            Me.GetValidBaseFoodCategoryLimitsAsync(Nothing)
        End Sub

        Public Overloads Sub GetValidBaseFoodCategoryLimitsAsync(ByVal userState As Object)
            ' The delegate is created once per proxy instance and reused on later calls instead of
            ' being rebuilt every time.
            If (Me.GetValidBaseFoodCategoryLimitsOperationCompleted Is Nothing) Then
                Me.GetValidBaseFoodCategoryLimitsOperationCompleted = AddressOf Me.OnGetValidBaseFoodCategoryLimitsOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context, so on a UI thread the
            ' completion handler runs on that thread. userState travels with the call and is the
            ' token CancelAsync accepts.
            Me.InvokeAsync("GetValidBaseFoodCategoryLimits", New Object(-1) {}, Me.GetValidBaseFoodCategoryLimitsOperationCompleted, userState)
        End Sub

        Private Sub OnGetValidBaseFoodCategoryLimitsOperationCompleted(ByVal arg As Object)
            ' GetValidBaseFoodCategoryLimitsCompletedEvent is the hidden field Visual Basic keeps
            ' for the event. When it is Nothing no handler is attached, so no event args are built
            ' and the reply is dropped.
            If (Not (Me.GetValidBaseFoodCategoryLimitsCompletedEvent) Is Nothing) Then
                ' The base class passes its completion data as an Object, and it is cast back to
                ' InvokeCompletedEventArgs to reach Results, Error, Cancelled and UserState.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' All four values are handed on, so a subscriber can test Error and Cancelled
                ' before reading the result.
                RaiseEvent GetValidBaseFoodCategoryLimitsCompleted(Me, New GetValidBaseFoodCategoryLimitsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The parameter name stateWicId becomes the request's child element name. XML names are
        ''' case-sensitive, so this spelling differs on the wire from stateWICID in
        ''' SearchDirectShippedItems, and renaming either changes the message.
        ''' </summary>
        <CompressionSoapExtensionAttribute(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/HasChecksIssuedToday", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function HasChecksIssuedToday(ByVal stateWicId As String) As Boolean
            ' The single argument is placed in a one-element array whose position matches the
            ' method's only parameter.
            Dim results() As Object = Me.Invoke("HasChecksIssuedToday", New Object() {stateWicId})
            ' The deserialized Boolean comes back boxed in the Object array and is unboxed by
            ' CType.
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' The Begin form takes the operation argument first, then the callback and state, and
        ''' builds the same one-element array as the blocking call.
        ''' </summary>
        Public Function BeginHasChecksIssuedToday(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("HasChecksIssuedToday", New Object() {stateWicId}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Pairs only with an IAsyncResult from BeginHasChecksIssuedToday, and returns the same
        ''' Boolean the blocking call would.
        ''' </summary>
        Public Function EndHasChecksIssuedToday(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Forwards to the full overload with no user state.
        ''' </summary>
        Public Overloads Sub HasChecksIssuedTodayAsync(ByVal stateWicId As String)
            Me.HasChecksIssuedTodayAsync(stateWicId, Nothing)
        End Sub

        Public Overloads Sub HasChecksIssuedTodayAsync(ByVal stateWicId As String, ByVal userState As Object)
            ' The handler delegate is assigned on first use and kept in the field, so repeated
            ' async calls share it.
            If (Me.HasChecksIssuedTodayOperationCompleted Is Nothing) Then
                Me.HasChecksIssuedTodayOperationCompleted = AddressOf Me.OnHasChecksIssuedTodayOperationCompleted
            End If
            ' The argument array must stay in step with the blocking method's parameter list,
            ' since the base class pairs them by position.
            Me.InvokeAsync("HasChecksIssuedToday", New Object() {stateWicId}, Me.HasChecksIssuedTodayOperationCompleted, userState)
        End Sub

        Private Sub OnHasChecksIssuedTodayOperationCompleted(ByVal arg As Object)
            ' Skips building event args when nobody has subscribed to
            ' HasChecksIssuedTodayCompleted.
            If (Not (Me.HasChecksIssuedTodayCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the raw completion data in the operation's own event args type, so
                ' subscribers see a HasChecksIssuedToday-specific result.
                RaiseEvent HasChecksIssuedTodayCompleted(Me, New HasChecksIssuedTodayCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The C2Key parameter name is sent as the element name, so it cannot be renamed without
        ''' changing the request the service receives.
        ''' </summary>
        <CompressionSoapExtensionAttribute(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFoodItemLimitsByKey", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetFoodItemLimitsByKey(ByVal C2Key As String) As String
            ' The key is passed through unchanged; no client-side validation happens before the
            ' request is sent.
            Dim results() As Object = Me.Invoke("GetFoodItemLimitsByKey", New Object() {C2Key})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' The same argument array as the blocking call, with the callback and state passed to
        ''' BeginInvoke.
        ''' </summary>
        Public Function BeginGetFoodItemLimitsByKey(ByVal C2Key As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFoodItemLimitsByKey", New Object() {C2Key}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Any exception from the remote call is raised here, when the result is collected.
        ''' </summary>
        Public Function EndGetFoodItemLimitsByKey(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub GetFoodItemLimitsByKeyAsync(ByVal C2Key As String)
            Me.GetFoodItemLimitsByKeyAsync(C2Key, Nothing)
        End Sub

        Public Overloads Sub GetFoodItemLimitsByKeyAsync(ByVal C2Key As String, ByVal userState As Object)
            ' The delegate is created lazily once per instance.
            If (Me.GetFoodItemLimitsByKeyOperationCompleted Is Nothing) Then
                Me.GetFoodItemLimitsByKeyOperationCompleted = AddressOf Me.OnGetFoodItemLimitsByKeyOperationCompleted
            End If
            ' Passes the stored delegate so the private handler below receives the completion.
            Me.InvokeAsync("GetFoodItemLimitsByKey", New Object() {C2Key}, Me.GetFoodItemLimitsByKeyOperationCompleted, userState)
        End Sub

        Private Sub OnGetFoodItemLimitsByKeyOperationCompleted(ByVal arg As Object)
            ' Tests the event's hidden backing field, so the reply is discarded when no handler is
            ' attached.
            If (Not (Me.GetFoodItemLimitsByKeyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFoodItemLimitsByKeyCompleted(Me, New GetFoodItemLimitsByKeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Ten parameters travel as ten child elements in declaration order inside the wrapper
        ''' element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/SearchDirectShippedItems", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtensionAttribute()> _
        Public Function SearchDirectShippedItems(ByVal stateWICID As String, ByVal householdID As String, ByVal benefitNumber As String, ByVal issueFrom As Date, ByVal issueTo As Date, ByVal paidFrom As Date, ByVal paidTo As Date, ByVal foodDistributionItemID As Integer, ByVal onlyShowZeroPaidAmount As Boolean, ByVal includeNullPaidDate As Boolean) As String
            ' Both arrays and lists are positional. Swapping issueFrom and paidFrom here would
            ' still compile, because both are Date, yet the service would get the paid range as
            ' the issue range. Keep this array exactly in parameter order.
            Dim results() As Object = Me.Invoke("SearchDirectShippedItems", New Object() {stateWICID, householdID, benefitNumber, issueFrom, issueTo, paidFrom, paidTo, foodDistributionItemID, onlyShowZeroPaidAmount, includeNullPaidDate})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' A change to the parameter list has to be repeated here, in both
        ''' SearchDirectShippedItemsAsync overloads and in every argument array, or the four forms
        ''' drift apart.
        ''' </summary>
        Public Function BeginSearchDirectShippedItems(ByVal stateWICID As String, ByVal householdID As String, ByVal benefitNumber As String, ByVal issueFrom As Date, ByVal issueTo As Date, ByVal paidFrom As Date, ByVal paidTo As Date, ByVal foodDistributionItemID As Integer, ByVal onlyShowZeroPaidAmount As Boolean, ByVal includeNullPaidDate As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SearchDirectShippedItems", New Object() {stateWICID, householdID, benefitNumber, issueFrom, issueTo, paidFrom, paidTo, foodDistributionItemID, onlyShowZeroPaidAmount, includeNullPaidDate}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns the same string result as the blocking SearchDirectShippedItems once the Begin
        ''' call has finished.
        ''' </summary>
        Public Function EndSearchDirectShippedItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Date, Integer and Boolean are value types, so passing Nothing for them sends their
        ''' default values rather than omitting them from the request.
        ''' </summary>
        Public Overloads Sub SearchDirectShippedItemsAsync(ByVal stateWICID As String, ByVal householdID As String, ByVal benefitNumber As String, ByVal issueFrom As Date, ByVal issueTo As Date, ByVal paidFrom As Date, ByVal paidTo As Date, ByVal foodDistributionItemID As Integer, ByVal onlyShowZeroPaidAmount As Boolean, ByVal includeNullPaidDate As Boolean)
            Me.SearchDirectShippedItemsAsync(stateWICID, householdID, benefitNumber, issueFrom, issueTo, paidFrom, paidTo, foodDistributionItemID, onlyShowZeroPaidAmount, includeNullPaidDate, Nothing)
        End Sub

        Public Overloads Sub SearchDirectShippedItemsAsync(ByVal stateWICID As String, ByVal householdID As String, ByVal benefitNumber As String, ByVal issueFrom As Date, ByVal issueTo As Date, ByVal paidFrom As Date, ByVal paidTo As Date, ByVal foodDistributionItemID As Integer, ByVal onlyShowZeroPaidAmount As Boolean, ByVal includeNullPaidDate As Boolean, ByVal userState As Object)
            ' Lazily sets up the completion delegate the first time this operation runs
            ' asynchronously on this instance.
            If (Me.SearchDirectShippedItemsOperationCompleted Is Nothing) Then
                Me.SearchDirectShippedItemsOperationCompleted = AddressOf Me.OnSearchDirectShippedItemsOperationCompleted
            End If
            ' The argument list repeats the blocking call's order so the base class can match each
            ' value to its parameter.
            Me.InvokeAsync("SearchDirectShippedItems", New Object() {stateWICID, householdID, benefitNumber, issueFrom, issueTo, paidFrom, paidTo, foodDistributionItemID, onlyShowZeroPaidAmount, includeNullPaidDate}, Me.SearchDirectShippedItemsOperationCompleted, userState)
        End Sub

        Private Sub OnSearchDirectShippedItemsOperationCompleted(ByVal arg As Object)
            ' No event args are built unless SearchDirectShippedItemsCompleted has a subscriber.
            If (Not (Me.SearchDirectShippedItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SearchDirectShippedItemsCompleted(Me, New SearchDirectShippedItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The action URI is again split across two literals, and only their joined text matters.
        ''' </summary>
        <CompressionSoapExtensionAttribute(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetDirectShipmentOrderNotif" & _
            "ications", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetDirectShipmentOrderNotifications(ByVal pSerialNumber As String) As String
            ' pSerialNumber is sent as an element of that exact name, and the reply string is
            ' returned untouched.
            Dim results() As Object = Me.Invoke("GetDirectShipmentOrderNotifications", New Object() {pSerialNumber})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Starts the notifications request without blocking, with the caller's callback and state.
        ''' </summary>
        Public Function BeginGetDirectShipmentOrderNotifications(ByVal pSerialNumber As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetDirectShipmentOrderNotifications", New Object() {pSerialNumber}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Must receive the IAsyncResult from BeginGetDirectShipmentOrderNotifications.
        ''' </summary>
        Public Function EndGetDirectShipmentOrderNotifications(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub GetDirectShipmentOrderNotificationsAsync(ByVal pSerialNumber As String)
            Me.GetDirectShipmentOrderNotificationsAsync(pSerialNumber, Nothing)
        End Sub

        Public Overloads Sub GetDirectShipmentOrderNotificationsAsync(ByVal pSerialNumber As String, ByVal userState As Object)
            ' One delegate per instance, created on the first async call.
            If (Me.GetDirectShipmentOrderNotificationsOperationCompleted Is Nothing) Then
                Me.GetDirectShipmentOrderNotificationsOperationCompleted = AddressOf Me.OnGetDirectShipmentOrderNotificationsOperationCompleted
            End If
            ' The completion is routed to OnGetDirectShipmentOrderNotificationsOperationCompleted
            ' through the stored delegate.
            Me.InvokeAsync("GetDirectShipmentOrderNotifications", New Object() {pSerialNumber}, Me.GetDirectShipmentOrderNotificationsOperationCompleted, userState)
        End Sub

        Private Sub OnGetDirectShipmentOrderNotificationsOperationCompleted(ByVal arg As Object)
            ' Returns quietly when no one listens for
            ' GetDirectShipmentOrderNotificationsCompleted.
            If (Not (Me.GetDirectShipmentOrderNotificationsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDirectShipmentOrderNotificationsCompleted(Me, New GetDirectShipmentOrderNotificationsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The Integer parameter is always serialized because it cannot be absent, so 0 goes over
        ''' the wire as 0.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFISet", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtensionAttribute()> _
        Public Function GetFISet(ByVal FoodInstrumentSetId As Integer) As String
            ' The Integer is boxed into the Object array that Invoke serializes.
            Dim results() As Object = Me.Invoke("GetFISet", New Object() {FoodInstrumentSetId})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' The non-blocking form of GetFISet; its result is read through EndGetFISet.
        ''' </summary>
        Public Function BeginGetFISet(ByVal FoodInstrumentSetId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFISet", New Object() {FoodInstrumentSetId}, callback, asyncState)
        End Function

        ''' <summary>
        ''' EndInvoke yields the results array, and index 0 carries the string reply.
        ''' </summary>
        Public Function EndGetFISet(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub GetFISetAsync(ByVal FoodInstrumentSetId As Integer)
            Me.GetFISetAsync(FoodInstrumentSetId, Nothing)
        End Sub

        Public Overloads Sub GetFISetAsync(ByVal FoodInstrumentSetId As Integer, ByVal userState As Object)
            ' Creates the handler delegate on first use and reuses it afterward.
            If (Me.GetFISetOperationCompleted Is Nothing) Then
                Me.GetFISetOperationCompleted = AddressOf Me.OnGetFISetOperationCompleted
            End If
            ' Passes the same single-element array as the blocking call.
            Me.InvokeAsync("GetFISet", New Object() {FoodInstrumentSetId}, Me.GetFISetOperationCompleted, userState)
        End Sub

        Private Sub OnGetFISetOperationCompleted(ByVal arg As Object)
            ' Avoids work when GetFISetCompleted has no handlers.
            If (Not (Me.GetFISetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFISetCompleted(Me, New GetFISetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' All instrument identifiers travel in the single string foodInstrumentIDs, together with
        ''' one voidDate and one reasonCode applied to the whole call.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/VoidFoodInstruments", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtensionAttribute()> _
        Public Function VoidFoodInstruments(ByVal foodInstrumentIDs As String, ByVal voidDate As Date, ByVal reasonCode As String) As String
            ' Order is identifiers, date, reason code, matching the declaration. The two String
            ' parameters could be swapped without any compile error.
            Dim results() As Object = Me.Invoke("VoidFoodInstruments", New Object() {foodInstrumentIDs, voidDate, reasonCode})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Repeats the three-argument array before the callback and state.
        ''' </summary>
        Public Function BeginVoidFoodInstruments(ByVal foodInstrumentIDs As String, ByVal voidDate As Date, ByVal reasonCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("VoidFoodInstruments", New Object() {foodInstrumentIDs, voidDate, reasonCode}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns the service's string reply for the void request.
        ''' </summary>
        Public Function EndVoidFoodInstruments(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub VoidFoodInstrumentsAsync(ByVal foodInstrumentIDs As String, ByVal voidDate As Date, ByVal reasonCode As String)
            Me.VoidFoodInstrumentsAsync(foodInstrumentIDs, voidDate, reasonCode, Nothing)
        End Sub

        Public Overloads Sub VoidFoodInstrumentsAsync(ByVal foodInstrumentIDs As String, ByVal voidDate As Date, ByVal reasonCode As String, ByVal userState As Object)
            ' The delegate field is filled once and then reused.
            If (Me.VoidFoodInstrumentsOperationCompleted Is Nothing) Then
                Me.VoidFoodInstrumentsOperationCompleted = AddressOf Me.OnVoidFoodInstrumentsOperationCompleted
            End If
            ' The userState passed here comes back unchanged in the VoidFoodInstrumentsCompleted
            ' event args.
            Me.InvokeAsync("VoidFoodInstruments", New Object() {foodInstrumentIDs, voidDate, reasonCode}, Me.VoidFoodInstrumentsOperationCompleted, userState)
        End Sub

        Private Sub OnVoidFoodInstrumentsOperationCompleted(ByVal arg As Object)
            ' Raises VoidFoodInstrumentsCompleted only when a handler is attached.
            If (Not (Me.VoidFoodInstrumentsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent VoidFoodInstrumentsCompleted(Me, New VoidFoodInstrumentsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The whole detail payload is sent as one string parameter named
        ''' xFoodInstrumentItemDetails, and that name is also its element name.
        ''' </summary>
        <CompressionSoapExtensionAttribute(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/SaveFoodInstrumentItemDetai" & _
            "ls", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function SaveFoodInstrumentItemDetails(ByVal xFoodInstrumentItemDetails As String) As String
            ' The string is sent as given; this method does no parsing or checking of it.
            Dim results() As Object = Me.Invoke("SaveFoodInstrumentItemDetails", New Object() {xFoodInstrumentItemDetails})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' The non-blocking form of the save; the caller collects its result with
        ''' EndSaveFoodInstrumentItemDetails.
        ''' </summary>
        Public Function BeginSaveFoodInstrumentItemDetails(ByVal xFoodInstrumentItemDetails As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveFoodInstrumentItemDetails", New Object() {xFoodInstrumentItemDetails}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Failures of the save surface when this End method is called.
        ''' </summary>
        Public Function EndSaveFoodInstrumentItemDetails(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub SaveFoodInstrumentItemDetailsAsync(ByVal xFoodInstrumentItemDetails As String)
            Me.SaveFoodInstrumentItemDetailsAsync(xFoodInstrumentItemDetails, Nothing)
        End Sub

        Public Overloads Sub SaveFoodInstrumentItemDetailsAsync(ByVal xFoodInstrumentItemDetails As String, ByVal userState As Object)
            ' Sets up the completion delegate lazily, once per instance.
            If (Me.SaveFoodInstrumentItemDetailsOperationCompleted Is Nothing) Then
                Me.SaveFoodInstrumentItemDetailsOperationCompleted = AddressOf Me.OnSaveFoodInstrumentItemDetailsOperationCompleted
            End If
            ' Sends the same single payload argument as the blocking save.
            Me.InvokeAsync("SaveFoodInstrumentItemDetails", New Object() {xFoodInstrumentItemDetails}, Me.SaveFoodInstrumentItemDetailsOperationCompleted, userState)
        End Sub

        Private Sub OnSaveFoodInstrumentItemDetailsOperationCompleted(ByVal arg As Object)
            ' The completion is ignored unless SaveFoodInstrumentItemDetailsCompleted has
            ' subscribers.
            If (Not (Me.SaveFoodInstrumentItemDetailsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveFoodInstrumentItemDetailsCompleted(Me, New SaveFoodInstrumentItemDetailsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The action URI is split across two literals, so edits must keep the joined name intact.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFoodInstrumentFiscalRed" & _
            "emptionsReportData", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtensionAttribute()> _
        Public Function GetFoodInstrumentFiscalRedemptionsReportData(ByVal pStartDate As Date, ByVal pEndDate As Date) As String
            ' The dates are sent as given. Nothing here checks that pStartDate is not after
            ' pEndDate, so any ordering rule is left to the service.
            Dim results() As Object = Me.Invoke("GetFoodInstrumentFiscalRedemptionsReportData", New Object() {pStartDate, pEndDate})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Starts the report request asynchronously with the same two-date array.
        ''' </summary>
        Public Function BeginGetFoodInstrumentFiscalRedemptionsReportData(ByVal pStartDate As Date, ByVal pEndDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFoodInstrumentFiscalRedemptionsReportData", New Object() {pStartDate, pEndDate}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns the report data string once the Begin call completes.
        ''' </summary>
        Public Function EndGetFoodInstrumentFiscalRedemptionsReportData(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub GetFoodInstrumentFiscalRedemptionsReportDataAsync(ByVal pStartDate As Date, ByVal pEndDate As Date)
            Me.GetFoodInstrumentFiscalRedemptionsReportDataAsync(pStartDate, pEndDate, Nothing)
        End Sub

        ''' <summary>
        ''' Both Async overloads end up here; the shorter one supplies Nothing for userState.
        ''' </summary>
        Public Overloads Sub GetFoodInstrumentFiscalRedemptionsReportDataAsync(ByVal pStartDate As Date, ByVal pEndDate As Date, ByVal userState As Object)
            ' Creates the handler delegate only on the first asynchronous report request.
            If (Me.GetFoodInstrumentFiscalRedemptionsReportDataOperationCompleted Is Nothing) Then
                Me.GetFoodInstrumentFiscalRedemptionsReportDataOperationCompleted = AddressOf Me.OnGetFoodInstrumentFiscalRedemptionsReportDataOperationCompleted
            End If
            Me.InvokeAsync("GetFoodInstrumentFiscalRedemptionsReportData", New Object() {pStartDate, pEndDate}, Me.GetFoodInstrumentFiscalRedemptionsReportDataOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Runs on the context captured by InvokeAsync and raises the typed event only when it has
        ''' handlers.
        ''' </summary>
        Private Sub OnGetFoodInstrumentFiscalRedemptionsReportDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFoodInstrumentFiscalRedemptionsReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFoodInstrumentFiscalRedemptionsReportDataCompleted(Me, New GetFoodInstrumentFiscalRedemptionsReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Takes the same two dates as GetFoodInstrumentFiscalRedemptionsReportData but calls the
        ''' separate Summary operation, with its own action URI joined from two literals.
        ''' </summary>
        <CompressionSoapExtensionAttribute(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFoodInstrumentFiscalRed" & _
            "emptionsReportDataSummary", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetFoodInstrumentFiscalRedemptionsReportDataSummary(ByVal pStartDate As Date, ByVal pEndDate As Date) As String
            ' Only the blocking form of the summary is provided here; it returns index 0 of the
            ' results array as the report string.
            Dim results() As Object = Me.Invoke("GetFoodInstrumentFiscalRedemptionsReportDataSummary", New Object() {pStartDate, pEndDate})
            Return CType(results(0), String)
        End Function

    End Class

End Namespace
