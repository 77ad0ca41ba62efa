' Client-side proxy members that call SOAP operations of a remote food instrument web service over
' HTTP: check layout settings, batch issue history and detail, voiding, reprinting and saving
' batch issues. An operation can be offered in up to three forms: a blocking call through Invoke,
' a Begin/End pair through BeginInvoke and EndInvoke, and an event-based Async overload through
' InvokeAsync. The Async overload reports back through a private handler that raises the matching
' Completed event. The Begin and Async forms name the operation as a string, and the base class
' resolves that string to the attributed method of the same name, so the string, the argument
' order and that method's parameter list must stay in step. Each Async overload that takes a user
' state caches its completion delegate in a field of the class on first use.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FoodInstrumentServices
    
    Partial Public Class FoodInstrumentService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Starts the report summary request and returns at once with an IAsyncResult, which must
        ''' later be passed to the End method to get the reply. The two dates go into the argument
        ''' array in the order the wrapped request expects them.
        ''' </summary>
        Public Function BeginGetFoodInstrumentFiscalRedemptionsReportDataSummary(ByVal pStartDate As Date, ByVal pEndDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFoodInstrumentFiscalRedemptionsReportDataSummary", New Object() {pStartDate, pEndDate}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the request started by the Begin method finishes. EndInvoke rethrows any
        ''' SOAP or transport failure here rather than in Begin. Element 0 of the results array is
        ''' the operation's return value.
        ''' </summary>
        Public Function EndGetFoodInstrumentFiscalRedemptionsReportDataSummary(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as the user state, so the Completed event's UserState will be Nothing for
        ''' calls made through this overload.
        ''' </summary>
        Public Overloads Sub GetFoodInstrumentFiscalRedemptionsReportDataSummaryAsync(ByVal pStartDate As Date, ByVal pEndDate As Date)
            Me.GetFoodInstrumentFiscalRedemptionsReportDataSummaryAsync(pStartDate, pEndDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based form: the call returns immediately and the outcome arrives through the
        ''' Completed event. userState is handed back unchanged so a caller can match a reply to its
        ''' request.
        ''' </summary>
        Public Overloads Sub GetFoodInstrumentFiscalRedemptionsReportDataSummaryAsync(ByVal pStartDate As Date, ByVal pEndDate As Date, ByVal userState As Object)
            ' The delegate is built once per proxy instance and reused by every later call,
            ' instead of being allocated per call.
            If (Me.GetFoodInstrumentFiscalRedemptionsReportDataSummaryOperationCompleted Is Nothing) Then
                Me.GetFoodInstrumentFiscalRedemptionsReportDataSummaryOperationCompleted = AddressOf Me.OnGetFoodInstrumentFiscalRedemptionsReportDataSummaryOperationCompleted
            End If
            ' InvokeAsync sends the same argument array as the Begin method. It calls the cached
            ' delegate with an InvokeCompletedEventArgs when a reply, an error or a cancellation
            ' arrives.
            Me.InvokeAsync("GetFoodInstrumentFiscalRedemptionsReportDataSummary", New Object() {pStartDate, pEndDate}, Me.GetFoodInstrumentFiscalRedemptionsReportDataSummaryOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges the base class's completion callback to the public event. InvokeAsync runs it
        ''' through the synchronization context it captured, so in a UI application the handlers run
        ''' on the thread that started the call.
        ''' </summary>
        Private Sub OnGetFoodInstrumentFiscalRedemptionsReportDataSummaryOperationCompleted(ByVal arg As Object)
            ' The event's hidden backing field is Nothing when no handler is attached. In that
            ' case no event args are built and the outcome is discarded.
            If (Not (Me.GetFoodInstrumentFiscalRedemptionsReportDataSummaryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied across as they are, so a
                ' failed call surfaces through the Error value of the event args instead of as a
                ' thrown exception.
                RaiseEvent GetFoodInstrumentFiscalRedemptionsReportDataSummaryCompleted(Me, New GetFoodInstrumentFiscalRedemptionsReportDataSummaryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Document/literal wrapped binding: the request body is one element named after the
        ''' operation in the given namespace, with one child element per parameter named after that
        ''' parameter. Renaming checkLayoutXml would therefore change the message the service
        ''' receives. The first string is sent as the SOAPAction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/SaveCheckLayout", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function SaveCheckLayout(ByVal checkLayoutXml As String) As String
            ' Blocks the calling thread for the whole round trip. The layout XML travels as the
            ' text content of a single string element, not as nested elements.
            Dim results() As Object = Me.Invoke("SaveCheckLayout", New Object() {checkLayoutXml})
            ' Element 0 holds the return value. CType on a Nothing reply yields Nothing rather
            ' than failing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same single argument as the synchronous call. The callback is invoked once the request
        ''' completes, and the result is read by passing its IAsyncResult to EndSaveCheckLayout.
        ''' </summary>
        Public Function BeginSaveCheckLayout(ByVal checkLayoutXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveCheckLayout", New Object() {checkLayoutXml}, callback, asyncState)
        End Function
        
        Public Function EndSaveCheckLayout(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Shorthand for the overload below, with no user state.
        ''' </summary>
        Public Overloads Sub SaveCheckLayoutAsync(ByVal checkLayoutXml As String)
            Me.SaveCheckLayoutAsync(checkLayoutXml, Nothing)
        End Sub
        
        Public Overloads Sub SaveCheckLayoutAsync(ByVal checkLayoutXml As String, ByVal userState As Object)
            If (Me.SaveCheckLayoutOperationCompleted Is Nothing) Then
                Me.SaveCheckLayoutOperationCompleted = AddressOf Me.OnSaveCheckLayoutOperationCompleted
            End If
            ' The name string must match SaveCheckLayout exactly, because the base class looks up
            ' the attributed method by that name to serialize the argument.
            Me.InvokeAsync("SaveCheckLayout", New Object() {checkLayoutXml}, Me.SaveCheckLayoutOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base class's untyped completion argument into
        ''' SaveCheckLayoutCompletedEventArgs for subscribers of SaveCheckLayoutCompleted.
        ''' </summary>
        Private Sub OnSaveCheckLayoutOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveCheckLayoutCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveCheckLayoutCompleted(Me, New SaveCheckLayoutCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless operation. With wrapped style, the request still carries an empty wrapper
        ''' element named DoesStateUseCustomLayout.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/DoesStateUseCustomLayout", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function DoesStateUseCustomLayout() As Boolean
            ' New Object(-1) {} declares an upper bound of -1, which in Visual Basic is a
            ' zero-length array, matching the empty parameter list.
            Dim results() As Object = Me.Invoke("DoesStateUseCustomLayout", New Object(-1) {})
            ' Under Visual Basic conversion rules, a Nothing in element 0 converts to False
            ' instead of raising an error, so an empty return value reads as False.
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginDoesStateUseCustomLayout(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The callback fires when the reply is in; EndDoesStateUseCustomLayout must then be
            ' called with this IAsyncResult to read the Boolean.
            Return Me.BeginInvoke("DoesStateUseCustomLayout", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndDoesStateUseCustomLayout(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Uses the same conversion as the synchronous form, so both forms read a Nothing
            ' result as False.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub DoesStateUseCustomLayoutAsync()
            Me.DoesStateUseCustomLayoutAsync(Nothing)
        End Sub
        
        Public Overloads Sub DoesStateUseCustomLayoutAsync(ByVal userState As Object)
            If (Me.DoesStateUseCustomLayoutOperationCompleted Is Nothing) Then
                Me.DoesStateUseCustomLayoutOperationCompleted = AddressOf Me.OnDoesStateUseCustomLayoutOperationCompleted
            End If
            ' Sends the same zero-length argument array as the synchronous call; only the delivery
            ' of the result differs.
            Me.InvokeAsync("DoesStateUseCustomLayout", New Object(-1) {}, Me.DoesStateUseCustomLayoutOperationCompleted, userState)
        End Sub
        
        Private Sub OnDoesStateUseCustomLayoutOperationCompleted(ByVal arg As Object)
            ' The Boolean reaches subscribers inside DoesStateUseCustomLayoutCompletedEventArgs,
            ' built from the raw results array.
            If (Not (Me.DoesStateUseCustomLayoutCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DoesStateUseCustomLayoutCompleted(Me, New DoesStateUseCustomLayoutCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Here the compression attribute is listed before the SOAP attribute in one block.
        ''' Attribute order has no effect, so this operation binds the same way as the others.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetBatchIssueHistory", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetBatchIssueHistory(ByVal StateWicID As String, ByVal HouseHoldID As String, ByVal AgencyID As String, ByVal ClinicID As String, ByVal IssuedDateBeg As String, ByVal IssuedDateEnd As String, ByVal batchID As Integer, ByVal voidStatus As Integer) As String
            ' The eight values are placed in declaration order, and the base class maps them to
            ' wrapped elements by position. Reordering this array without reordering the
            ' parameters would send values under the wrong element names. The issued dates are
            ' strings, so their format is whatever the caller supplies.
            Dim results() As Object = Me.Invoke("GetBatchIssueHistory", New Object() {StateWicID, HouseHoldID, AgencyID, ClinicID, IssuedDateBeg, IssuedDateEnd, batchID, voidStatus})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Repeats the eight values in the same order as the synchronous call. The callback runs
        ''' when the request completes, and EndGetBatchIssueHistory then returns the string reply or
        ''' rethrows the failure.
        ''' </summary>
        Public Function BeginGetBatchIssueHistory(ByVal StateWicID As String, ByVal HouseHoldID As String, ByVal AgencyID As String, ByVal ClinicID As String, ByVal IssuedDateBeg As String, ByVal IssuedDateEnd As String, ByVal batchID As Integer, ByVal voidStatus As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetBatchIssueHistory", New Object() {StateWicID, HouseHoldID, AgencyID, ClinicID, IssuedDateBeg, IssuedDateEnd, batchID, voidStatus}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns element 0 as a String. An IAsyncResult from a different operation's Begin method
        ''' does not belong here.
        ''' </summary>
        Public Function EndGetBatchIssueHistory(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards all eight filter values unchanged, with Nothing as the user state.
        ''' </summary>
        Public Overloads Sub GetBatchIssueHistoryAsync(ByVal StateWicID As String, ByVal HouseHoldID As String, ByVal AgencyID As String, ByVal ClinicID As String, ByVal IssuedDateBeg As String, ByVal IssuedDateEnd As String, ByVal batchID As Integer, ByVal voidStatus As Integer)
            Me.GetBatchIssueHistoryAsync(StateWicID, HouseHoldID, AgencyID, ClinicID, IssuedDateBeg, IssuedDateEnd, batchID, voidStatus, Nothing)
        End Sub
        
        Public Overloads Sub GetBatchIssueHistoryAsync(ByVal StateWicID As String, ByVal HouseHoldID As String, ByVal AgencyID As String, ByVal ClinicID As String, ByVal IssuedDateBeg As String, ByVal IssuedDateEnd As String, ByVal batchID As Integer, ByVal voidStatus As Integer, ByVal userState As Object)
            If (Me.GetBatchIssueHistoryOperationCompleted Is Nothing) Then
                Me.GetBatchIssueHistoryOperationCompleted = AddressOf Me.OnGetBatchIssueHistoryOperationCompleted
            End If
            ' Uses the same argument order as the synchronous and Begin forms. The cached delegate
            ' receives the outcome.
            Me.InvokeAsync("GetBatchIssueHistory", New Object() {StateWicID, HouseHoldID, AgencyID, ClinicID, IssuedDateBeg, IssuedDateEnd, batchID, voidStatus}, Me.GetBatchIssueHistoryOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetBatchIssueHistoryCompleted only when a handler is attached. Errors travel
        ''' inside the event args rather than being thrown.
        ''' </summary>
        Private Sub OnGetBatchIssueHistoryOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetBatchIssueHistoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetBatchIssueHistoryCompleted(Me, New GetBatchIssueHistoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action URI is split across two literals joined by &amp;. The compiler folds them
        ''' into one constant ending in GetBatchIssueHistoryDetail, so the split only affects line
        ''' length.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetBatchIssueHistoryDetai" & _ 
            "l", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetBatchIssueHistoryDetail(ByVal BatchIssueID As Integer) As String
            ' BatchIssueID is a value type and is always serialized. A value of 0 is still sent as
            ' an element with content 0 rather than omitted.
            Dim results() As Object = Me.Invoke("GetBatchIssueHistoryDetail", New Object() {BatchIssueID})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends the same single Integer argument. Read the result with
        ''' EndGetBatchIssueHistoryDetail.
        ''' </summary>
        Public Function BeginGetBatchIssueHistoryDetail(ByVal BatchIssueID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetBatchIssueHistoryDetail", New Object() {BatchIssueID}, callback, asyncState)
        End Function
        
        Public Function EndGetBatchIssueHistoryDetail(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetBatchIssueHistoryDetailAsync(ByVal BatchIssueID As Integer)
            Me.GetBatchIssueHistoryDetailAsync(BatchIssueID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the completion delegate on first use, then queues the request with the caller's
        ''' state.
        ''' </summary>
        Public Overloads Sub GetBatchIssueHistoryDetailAsync(ByVal BatchIssueID As Integer, ByVal userState As Object)
            If (Me.GetBatchIssueHistoryDetailOperationCompleted Is Nothing) Then
                Me.GetBatchIssueHistoryDetailOperationCompleted = AddressOf Me.OnGetBatchIssueHistoryDetailOperationCompleted
            End If
            Me.InvokeAsync("GetBatchIssueHistoryDetail", New Object() {BatchIssueID}, Me.GetBatchIssueHistoryDetailOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the raw results for GetBatchIssueHistoryDetailCompleted subscribers, keeping Error
        ''' and Cancelled as they arrived.
        ''' </summary>
        Private Sub OnGetBatchIssueHistoryDetailOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetBatchIssueHistoryDetailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetBatchIssueHistoryDetailCompleted(Me, New GetBatchIssueHistoryDetailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFoodInstrumentsInBatch", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFoodInstrumentsInBatch(ByVal BatchIssueId As Integer, ByVal stateWicId As String, ByVal foodInstrumentIds() As Integer) As String
            ' The food instrument ID array goes in as a single element of the argument array, not
            ' spread out, so it is serialized as one parameter element that holds the list. The
            ' batch ID comes first and the state ID second, matching the wrapped parameter order.
            Dim results() As Object = Me.Invoke("GetFoodInstrumentsInBatch", New Object() {BatchIssueId, stateWicId, foodInstrumentIds})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Carries the same three arguments, including the array reference, which is serialized
        ''' when the request is sent.
        ''' </summary>
        Public Function BeginGetFoodInstrumentsInBatch(ByVal BatchIssueId As Integer, ByVal stateWicId As String, ByVal foodInstrumentIds() As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFoodInstrumentsInBatch", New Object() {BatchIssueId, stateWicId, foodInstrumentIds}, callback, asyncState)
        End Function
        
        Public Function EndGetFoodInstrumentsInBatch(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes the array and IDs through unchanged, with no user state.
        ''' </summary>
        Public Overloads Sub GetFoodInstrumentsInBatchAsync(ByVal BatchIssueId As Integer, ByVal stateWicId As String, ByVal foodInstrumentIds() As Integer)
            Me.GetFoodInstrumentsInBatchAsync(BatchIssueId, stateWicId, foodInstrumentIds, Nothing)
        End Sub
        
        Public Overloads Sub GetFoodInstrumentsInBatchAsync(ByVal BatchIssueId As Integer, ByVal stateWicId As String, ByVal foodInstrumentIds() As Integer, ByVal userState As Object)
            If (Me.GetFoodInstrumentsInBatchOperationCompleted Is Nothing) Then
                Me.GetFoodInstrumentsInBatchOperationCompleted = AddressOf Me.OnGetFoodInstrumentsInBatchOperationCompleted
            End If
            ' Same three-element argument array as the other forms of this operation.
            Me.InvokeAsync("GetFoodInstrumentsInBatch", New Object() {BatchIssueId, stateWicId, foodInstrumentIds}, Me.GetFoodInstrumentsInBatchOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Delivers the string reply for GetFoodInstrumentsInBatch through its own event args type.
        ''' </summary>
        Private Sub OnGetFoodInstrumentsInBatchOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFoodInstrumentsInBatchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFoodInstrumentsInBatchCompleted(Me, New GetFoodInstrumentsInBatchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/UpdateBatchIssue", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateBatchIssue(ByVal BatchIssueID As Integer, ByVal VoidedDate As Date, ByVal VoidedUser As String, ByVal VoidedReason As String, ByVal ModifyUserId As String, ByVal ModifyDttm As Date) As String
            ' VoidedDate and ModifyDttm are Date values, which cannot be Nothing. An unset Date
            ' goes out as 1 January 0001, not as an absent element. The six values keep
            ' declaration order so each lands under its own parameter name.
            Dim results() As Object = Me.Invoke("UpdateBatchIssue", New Object() {BatchIssueID, VoidedDate, VoidedUser, VoidedReason, ModifyUserId, ModifyDttm})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The Begin form must list the six values in exactly the order of the synchronous call. A
        ''' swapped pair of strings, such as VoidedUser and VoidedReason, would still compile but
        ''' arrive under the wrong names.
        ''' </summary>
        Public Function BeginUpdateBatchIssue(ByVal BatchIssueID As Integer, ByVal VoidedDate As Date, ByVal VoidedUser As String, ByVal VoidedReason As String, ByVal ModifyUserId As String, ByVal ModifyDttm As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("UpdateBatchIssue", New Object() {BatchIssueID, VoidedDate, VoidedUser, VoidedReason, ModifyUserId, ModifyDttm}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Collects the string reply. A SOAP fault from the update is rethrown here.
        ''' </summary>
        Public Function EndUpdateBatchIssue(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub UpdateBatchIssueAsync(ByVal BatchIssueID As Integer, ByVal VoidedDate As Date, ByVal VoidedUser As String, ByVal VoidedReason As String, ByVal ModifyUserId As String, ByVal ModifyDttm As Date)
            Me.UpdateBatchIssueAsync(BatchIssueID, VoidedDate, VoidedUser, VoidedReason, ModifyUserId, ModifyDttm, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues the update with the caller's state. Several updates can be in flight at once, and
        ''' their userState values are what tell the Completed events apart.
        ''' </summary>
        Public Overloads Sub UpdateBatchIssueAsync(ByVal BatchIssueID As Integer, ByVal VoidedDate As Date, ByVal VoidedUser As String, ByVal VoidedReason As String, ByVal ModifyUserId As String, ByVal ModifyDttm As Date, ByVal userState As Object)
            If (Me.UpdateBatchIssueOperationCompleted Is Nothing) Then
                Me.UpdateBatchIssueOperationCompleted = AddressOf Me.OnUpdateBatchIssueOperationCompleted
            End If
            Me.InvokeAsync("UpdateBatchIssue", New Object() {BatchIssueID, VoidedDate, VoidedUser, VoidedReason, ModifyUserId, ModifyDttm}, Me.UpdateBatchIssueOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises UpdateBatchIssueCompleted when subscribed. Otherwise the outcome, including any
        ''' error, is dropped unseen.
        ''' </summary>
        Private Sub OnUpdateBatchIssueOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateBatchIssueCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateBatchIssueCompleted(Me, New UpdateBatchIssueCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' As with the detail operation, the split literal compiles to one action URI ending in
        ''' ReprintFoodInstrumentsInBatch.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/ReprintFoodInstrumentsInBa" & _ 
            "tch", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function ReprintFoodInstrumentsInBatch(ByVal serialNumber As String, ByVal fisets As String, ByVal benefitsRePrintReasonEnum As BenefitsRePrintReasonEnum) As String
            ' The reprint reason is an enum, and XmlSerializer writes enums by member name.
            ' Renaming a member of that enum changes the text sent to the service even though the
            ' parameter type stays the same.
            Dim results() As Object = Me.Invoke("ReprintFoodInstrumentsInBatch", New Object() {serialNumber, fisets, benefitsRePrintReasonEnum})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginReprintFoodInstrumentsInBatch(ByVal serialNumber As String, ByVal fisets As String, ByVal benefitsRePrintReasonEnum As BenefitsRePrintReasonEnum, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the serial number, set string and reason in the same order as the synchronous
            ' call.
            Return Me.BeginInvoke("ReprintFoodInstrumentsInBatch", New Object() {serialNumber, fisets, benefitsRePrintReasonEnum}, callback, asyncState)
        End Function
        
        Public Function EndReprintFoodInstrumentsInBatch(ByVal asyncResult As System.IAsyncResult) As String
            ' Element 0 is the string reply of the reprint request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ReprintFoodInstrumentsInBatchAsync(ByVal serialNumber As String, ByVal fisets As String, ByVal benefitsRePrintReasonEnum As BenefitsRePrintReasonEnum)
            Me.ReprintFoodInstrumentsInBatchAsync(serialNumber, fisets, benefitsRePrintReasonEnum, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily creates the completion delegate, then sends the three arguments with the caller's
        ''' state attached.
        ''' </summary>
        Public Overloads Sub ReprintFoodInstrumentsInBatchAsync(ByVal serialNumber As String, ByVal fisets As String, ByVal benefitsRePrintReasonEnum As BenefitsRePrintReasonEnum, ByVal userState As Object)
            If (Me.ReprintFoodInstrumentsInBatchOperationCompleted Is Nothing) Then
                Me.ReprintFoodInstrumentsInBatchOperationCompleted = AddressOf Me.OnReprintFoodInstrumentsInBatchOperationCompleted
            End If
            Me.InvokeAsync("ReprintFoodInstrumentsInBatch", New Object() {serialNumber, fisets, benefitsRePrintReasonEnum}, Me.ReprintFoodInstrumentsInBatchOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the reprint outcome in ReprintFoodInstrumentsInBatchCompletedEventArgs before
        ''' raising the event.
        ''' </summary>
        Private Sub OnReprintFoodInstrumentsInBatchOperationCompleted(ByVal arg As Object)
            If (Not (Me.ReprintFoodInstrumentsInBatchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ReprintFoodInstrumentsInBatchCompleted(Me, New ReprintFoodInstrumentsInBatchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/SaveBatchIssue", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveBatchIssue(ByVal BIxml As String) As String
            ' The batch issue XML is sent as escaped text inside one string element. Its structure
            ' is not checked by this proxy before sending.
            Dim results() As Object = Me.Invoke("SaveBatchIssue", New Object() {BIxml})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The same one-string argument as the synchronous call. The callback fires when the reply
        ''' or a failure is ready.
        ''' </summary>
        Public Function BeginSaveBatchIssue(ByVal BIxml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveBatchIssue", New Object() {BIxml}, callback, asyncState)
        End Function
        
        Public Function EndSaveBatchIssue(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the reply string, or rethrows the failure raised while saving.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveBatchIssueAsync(ByVal BIxml As String)
            Me.SaveBatchIssueAsync(BIxml, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues the save with the caller's state and reuses the cached completion delegate after
        ''' the first call.
        ''' </summary>
        Public Overloads Sub SaveBatchIssueAsync(ByVal BIxml As String, ByVal userState As Object)
            If (Me.SaveBatchIssueOperationCompleted Is Nothing) Then
                Me.SaveBatchIssueOperationCompleted = AddressOf Me.OnSaveBatchIssueOperationCompleted
            End If
            Me.InvokeAsync("SaveBatchIssue", New Object() {BIxml}, Me.SaveBatchIssueOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' A failed save shows up only in the Error value of the event args, so handlers must check
        ''' it before reading the result.
        ''' </summary>
        Private Sub OnSaveBatchIssueOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveBatchIssueCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveBatchIssueCompleted(Me, New SaveBatchIssueCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/SaveBatchIssueDetail", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function SaveBatchIssueDetail(ByVal BIDxml As String) As String
            ' Sends the detail XML as a single string argument and blocks until the service
            ' answers. The reply is element 0.
            Dim results() As Object = Me.Invoke("SaveBatchIssueDetail", New Object() {BIDxml})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the detail save without blocking. The IAsyncResult holds the pending request
        ''' until it is collected with EndInvoke.
        ''' </summary>
        Public Function BeginSaveBatchIssueDetail(ByVal BIDxml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveBatchIssueDetail", New Object() {BIDxml}, callback, asyncState)
        End Function
        
    End Class
End Namespace
