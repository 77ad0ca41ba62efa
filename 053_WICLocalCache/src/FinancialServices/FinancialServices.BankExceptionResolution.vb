' Forwards calls to a set of remote SOAP operations, each taking an ordered list of values and
' returning one string. Most operations come in four shapes: a blocking call through Invoke, a
' Begin/End pair on the IAsyncResult pattern, and event-based Async overloads whose completion
' goes through a private handler that raises a typed Completed event. Every shape passes the same
' operation-name string. The base SoapHttpClientProtocol uses that string to find the attributed
' synchronous method and its SOAP settings, so the string must match that method's name exactly.
' The Async overloads share per-operation delegate fields that are created on first use and reused
' afterward.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FinancialServices
    
    Partial Public Class FinancialServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Overloads Sub GetBankExceptionsAsync(ByVal BenefitNumber As String, ByVal ExceptionReason As String, ByVal PaidDateBeg As String, ByVal PaidDateEnd As String, ByVal QuarantineDateBeg As String, ByVal QuarantineDateEnd As String, ByVal Status As String, ByVal userState As Object)
            ' The completion delegate is built once per proxy instance and cached in this field.
            ' Repeated calls then reuse the same callback instead of allocating a new one each
            ' time.
            If (Me.GetBankExceptionsOperationCompleted Is Nothing) Then
                Me.GetBankExceptionsOperationCompleted = AddressOf Me.OnGetBankExceptionsOperationCompleted
            End If
            ' InvokeAsync returns at once and sends the seven values as request parameters in this
            ' order. userState is not sent; it stays with the pending call and comes back as
            ' UserState on completion, so a caller that starts several requests can tell the
            ' replies apart or cancel one through CancelAsync.
            Me.InvokeAsync("GetBankExceptions", New Object() {BenefitNumber, ExceptionReason, PaidDateBeg, PaidDateEnd, QuarantineDateBeg, QuarantineDateEnd, Status}, Me.GetBankExceptionsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when a call started by GetBankExceptionsAsync finishes. It runs on the
        ''' synchronization context captured when that call began, which is the UI thread in a
        ''' Windows Forms app, so subscribers can update controls directly.
        ''' </summary>
        Private Sub OnGetBankExceptionsOperationCompleted(ByVal arg As Object)
            ' GetBankExceptionsCompletedEvent is the hidden backing delegate of the
            ' GetBankExceptionsCompleted event. Testing it first skips the cast and the event-args
            ' allocation when nobody has subscribed.
            If (Not (Me.GetBankExceptionsCompletedEvent) Is Nothing) Then
                ' The base class hands an InvokeCompletedEventArgs to this callback even though
                ' the parameter is typed Object, as SendOrPostCallback requires.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed on unchanged. After a SOAP
                ' fault or network failure, Error holds the exception and Results has no usable
                ' return value, so subscribers must check Error and Cancelled before reading the
                ' result.
                RaiseEvent GetBankExceptionsCompleted(Me, New GetBankExceptionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/GetBankReconciliations", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetBankReconciliations(ByVal IncludeExceptions As Boolean, ByVal Summary As Boolean, ByVal PaidDateBeg As String, ByVal PaidDateEnd As String) As String
            ' Invoke blocks until the response arrives and throws on a SOAP fault or transport
            ' error. The four values map by position to the wrapped request's child elements, so
            ' reordering the array would, for example, send IncludeExceptions under Summary's
            ' element name and Summary under IncludeExceptions'.
            Dim results() As Object = Me.Invoke("GetBankReconciliations", New Object() {IncludeExceptions, Summary, PaidDateBeg, PaidDateEnd})
            ' Index 0 of the returned array is the operation's return value. With no ByRef
            ' parameters that is the only entry. If the response element is missing or nil, the
            ' result is Nothing rather than an empty string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetBankReconciliations(ByVal IncludeExceptions As Boolean, ByVal Summary As Boolean, ByVal PaidDateBeg As String, ByVal PaidDateEnd As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same operation without blocking and returns at once. The caller must
            ' later pass the returned IAsyncResult to EndGetBankReconciliations to get the string
            ' or the exception. The callback, if given, runs on a worker thread, not the UI
            ' thread.
            Return Me.BeginInvoke("GetBankReconciliations", New Object() {IncludeExceptions, Summary, PaidDateBeg, PaidDateEnd}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetBankReconciliations(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call is still running. Any failure from the call is rethrown
            ' here, not from BeginGetBankReconciliations.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetBankReconciliationsAsync(ByVal IncludeExceptions As Boolean, ByVal Summary As Boolean, ByVal PaidDateBeg As String, ByVal PaidDateEnd As String)
            ' Forwards with userState set to Nothing, so completions of concurrent calls started
            ' through this overload cannot be told apart by UserState.
            Me.GetBankReconciliationsAsync(IncludeExceptions, Summary, PaidDateBeg, PaidDateEnd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetBankReconciliationsAsync(ByVal IncludeExceptions As Boolean, ByVal Summary As Boolean, ByVal PaidDateBeg As String, ByVal PaidDateEnd As String, ByVal userState As Object)
            ' The delegate is assigned only while the field is Nothing. The check takes no lock,
            ' so two threads racing here would at worst both store an equivalent delegate to the
            ' same handler.
            If (Me.GetBankReconciliationsOperationCompleted Is Nothing) Then
                Me.GetBankReconciliationsOperationCompleted = AddressOf Me.OnGetBankReconciliationsOperationCompleted
            End If
            ' Every pending call started this way reports back through
            ' OnGetBankReconciliationsOperationCompleted, which turns the raw results into the
            ' typed event.
            Me.InvokeAsync("GetBankReconciliations", New Object() {IncludeExceptions, Summary, PaidDateBeg, PaidDateEnd}, Me.GetBankReconciliationsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetBankReconciliationsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetBankReconciliationsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is passed over as the whole array. Its index 0 holds the same string
                ' that the synchronous GetBankReconciliations returns from results(0).
                RaiseEvent GetBankReconciliationsCompleted(Me, New GetBankReconciliationsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/GetExceptionResolutions", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetExceptionResolutions(ByVal BenefitNumber As String, ByVal FoodInstrumentID As String, ByVal FDTUBeg As String, ByVal FDTUEnd As String, ByVal LastName As String, ByVal FirstName As String, ByVal StateWicID As String) As String
            ' Seven strings are sent. FDTUBeg and FDTUEnd travel as plain text, so any parsing or
            ' range check happens on the service, not in this proxy. A Nothing argument is not
            ' rejected here; it goes out as a missing or nil element.
            Dim results() As Object = Me.Invoke("GetExceptionResolutions", New Object() {BenefitNumber, FoodInstrumentID, FDTUBeg, FDTUEnd, LastName, FirstName, StateWicID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetExceptionResolutions(ByVal BenefitNumber As String, ByVal FoodInstrumentID As String, ByVal FDTUBeg As String, ByVal FDTUEnd As String, ByVal LastName As String, ByVal FirstName As String, ByVal StateWicID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This array must list the same seven values in the same order as the synchronous
            ' GetExceptionResolutions, because both paths are serialized against that method's
            ' parameter list.
            Return Me.BeginInvoke("GetExceptionResolutions", New Object() {BenefitNumber, FoodInstrumentID, FDTUBeg, FDTUEnd, LastName, FirstName, StateWicID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetExceptionResolutions(ByVal asyncResult As System.IAsyncResult) As String
            ' Must be given the IAsyncResult returned by BeginGetExceptionResolutions on this same
            ' proxy instance. A failed call surfaces as an exception thrown from this line.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetExceptionResolutionsAsync(ByVal BenefitNumber As String, ByVal FoodInstrumentID As String, ByVal FDTUBeg As String, ByVal FDTUEnd As String, ByVal LastName As String, ByVal FirstName As String, ByVal StateWicID As String)
            ' This shorter overload lets callers that need no correlation token leave it out. It
            ' supplies Nothing as userState and changes nothing else.
            Me.GetExceptionResolutionsAsync(BenefitNumber, FoodInstrumentID, FDTUBeg, FDTUEnd, LastName, FirstName, StateWicID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetExceptionResolutionsAsync(ByVal BenefitNumber As String, ByVal FoodInstrumentID As String, ByVal FDTUBeg As String, ByVal FDTUEnd As String, ByVal LastName As String, ByVal FirstName As String, ByVal StateWicID As String, ByVal userState As Object)
            If (Me.GetExceptionResolutionsOperationCompleted Is Nothing) Then
                Me.GetExceptionResolutionsOperationCompleted = AddressOf Me.OnGetExceptionResolutionsOperationCompleted
            End If
            ' If userState is, say, a row index 3, the value 3 comes back as invokeArgs.UserState
            ' in OnGetExceptionResolutionsOperationCompleted and is passed into the event args.
            ' The handler can then match the reply to the row that asked for it.
            Me.InvokeAsync("GetExceptionResolutions", New Object() {BenefitNumber, FoodInstrumentID, FDTUBeg, FDTUEnd, LastName, FirstName, StateWicID}, Me.GetExceptionResolutionsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetExceptionResolutionsOperationCompleted(ByVal arg As Object)
            ' When no handler is attached, a finished call is dropped without notice. Subscribe to
            ' GetExceptionResolutionsCompleted before starting the call, or the reply is lost.
            If (Not (Me.GetExceptionResolutionsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Cancelled is True when the call was stopped through CancelAsync with this call's
                ' userState. The event is still raised in that case, so subscribers must check it
                ' before reading the result.
                RaiseEvent GetExceptionResolutionsCompleted(Me, New GetExceptionResolutionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/GetBankExceptionHistoryDS", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetBankExceptionHistoryDS(ByVal BenefitNumber As String, ByVal ExceptionReason As String, ByVal PaidDateBeg As String, ByVal PaidDateEnd As String, ByVal QuarantineDateBeg As String, ByVal QuarantineDateEnd As String, ByVal Action As String) As String
            ' The last value is Action, and four of the seven strings form two date ranges. All of
            ' them are passed through unvalidated, so format checks happen on the service.
            Dim results() As Object = Me.Invoke("GetBankExceptionHistoryDS", New Object() {BenefitNumber, ExceptionReason, PaidDateBeg, PaidDateEnd, QuarantineDateBeg, QuarantineDateEnd, Action})
            ' The reply string is returned exactly as received. No parsing is done, so any
            ' structure it carries is the caller's to interpret.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetBankExceptionHistoryDS(ByVal BenefitNumber As String, ByVal ExceptionReason As String, ByVal PaidDateBeg As String, ByVal PaidDateEnd As String, ByVal QuarantineDateBeg As String, ByVal QuarantineDateEnd As String, ByVal Action As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' asyncState is stored in the returned IAsyncResult's AsyncState for the callback to
            ' read. It is not sent to the service.
            Return Me.BeginInvoke("GetBankExceptionHistoryDS", New Object() {BenefitNumber, ExceptionReason, PaidDateBeg, PaidDateEnd, QuarantineDateBeg, QuarantineDateEnd, Action}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetBankExceptionHistoryDS(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke also throws here if the remote call failed. A caller using the callback
            ' should wrap this line rather than the Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetBankExceptionHistoryDSAsync(ByVal BenefitNumber As String, ByVal ExceptionReason As String, ByVal PaidDateBeg As String, ByVal PaidDateEnd As String, ByVal QuarantineDateBeg As String, ByVal QuarantineDateEnd As String, ByVal Action As String)
            ' Forwards to the eight-parameter overload with Nothing as userState, keeping all
            ' seven request values in the same order.
            Me.GetBankExceptionHistoryDSAsync(BenefitNumber, ExceptionReason, PaidDateBeg, PaidDateEnd, QuarantineDateBeg, QuarantineDateEnd, Action, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetBankExceptionHistoryDSAsync(ByVal BenefitNumber As String, ByVal ExceptionReason As String, ByVal PaidDateBeg As String, ByVal PaidDateEnd As String, ByVal QuarantineDateBeg As String, ByVal QuarantineDateEnd As String, ByVal Action As String, ByVal userState As Object)
            If (Me.GetBankExceptionHistoryDSOperationCompleted Is Nothing) Then
                Me.GetBankExceptionHistoryDSOperationCompleted = AddressOf Me.OnGetBankExceptionHistoryDSOperationCompleted
            End If
            ' The seven values are copied into a new array at call time, so changing the caller's
            ' variables after this line does not affect the request already queued.
            Me.InvokeAsync("GetBankExceptionHistoryDS", New Object() {BenefitNumber, ExceptionReason, PaidDateBeg, PaidDateEnd, QuarantineDateBeg, QuarantineDateEnd, Action}, Me.GetBankExceptionHistoryDSOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetBankExceptionHistoryDSOperationCompleted(ByVal arg As Object)
            ' A listener check on the backing field comes before the cast. Without it, an
            ' unsubscribed event would still pay for building the typed event args.
            If (Not (Me.GetBankExceptionHistoryDSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetBankExceptionHistoryDSCompleted(Me, New GetBankExceptionHistoryDSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/UnPostToFoodInstrument", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function UnPostToFoodInstrument(ByVal SerNum As String) As String
            ' A single string is the whole request. Unlike PostToFoodInstrument, this call sends
            ' no second payload.
            Dim results() As Object = Me.Invoke("UnPostToFoodInstrument", New Object() {SerNum})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginUnPostToFoodInstrument(ByVal SerNum As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The one-element array mirrors the synchronous UnPostToFoodInstrument. Adding a value
            ' here without changing that method's parameters would break serialization.
            Return Me.BeginInvoke("UnPostToFoodInstrument", New Object() {SerNum}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUnPostToFoodInstrument(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the string that the synchronous call would have returned from results(0), or
            ' throws the failure recorded by the call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UnPostToFoodInstrumentAsync(ByVal SerNum As String)
            ' userState defaults to Nothing here, so CancelAsync cannot single out a call started
            ' through this overload by its own token.
            Me.UnPostToFoodInstrumentAsync(SerNum, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UnPostToFoodInstrumentAsync(ByVal SerNum As String, ByVal userState As Object)
            If (Me.UnPostToFoodInstrumentOperationCompleted Is Nothing) Then
                Me.UnPostToFoodInstrumentOperationCompleted = AddressOf Me.OnUnPostToFoodInstrumentOperationCompleted
            End If
            ' Passes SerNum and the cached completion delegate to the base class. Control returns
            ' before the service has replied.
            Me.InvokeAsync("UnPostToFoodInstrument", New Object() {SerNum}, Me.UnPostToFoodInstrumentOperationCompleted, userState)
        End Sub
        
        Private Sub OnUnPostToFoodInstrumentOperationCompleted(ByVal arg As Object)
            ' The event is raised only if at least one handler is attached at the moment the call
            ' completes. A handler added afterward never sees this result.
            If (Not (Me.UnPostToFoodInstrumentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UnPostToFoodInstrumentCompleted(Me, New UnPostToFoodInstrumentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/PostToFoodInstrument", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function PostToFoodInstrument(ByVal SerNum As String, ByVal xBE As String) As String
            ' xBE is sent as a plain string, so whatever structure it carries is built by the
            ' caller and passed on untouched. SerNum comes first, matching the server's parameter
            ' order.
            Dim results() As Object = Me.Invoke("PostToFoodInstrument", New Object() {SerNum, xBE})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginPostToFoodInstrument(ByVal SerNum As String, ByVal xBE As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two values in the same order as PostToFoodInstrument. asyncState stays on the
            ' client.
            Return Me.BeginInvoke("PostToFoodInstrument", New Object() {SerNum, xBE}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPostToFoodInstrument(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the call ends if it has not finished yet, then returns index 0 of the
            ' reply or throws the call's failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub PostToFoodInstrumentAsync(ByVal SerNum As String, ByVal xBE As String)
            ' Forwards with Nothing as userState.
            Me.PostToFoodInstrumentAsync(SerNum, xBE, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PostToFoodInstrumentAsync(ByVal SerNum As String, ByVal xBE As String, ByVal userState As Object)
            If (Me.PostToFoodInstrumentOperationCompleted Is Nothing) Then
                Me.PostToFoodInstrumentOperationCompleted = AddressOf Me.OnPostToFoodInstrumentOperationCompleted
            End If
            ' Each call creates its own argument array. Several overlapping
            ' PostToFoodInstrumentAsync calls therefore do not share request data, only the
            ' completion delegate.
            Me.InvokeAsync("PostToFoodInstrument", New Object() {SerNum, xBE}, Me.PostToFoodInstrumentOperationCompleted, userState)
        End Sub
        
        Private Sub OnPostToFoodInstrumentOperationCompleted(ByVal arg As Object)
            ' The typed event is raised only when the backing delegate has subscribers.
            If (Not (Me.PostToFoodInstrumentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PostToFoodInstrumentCompleted(Me, New PostToFoodInstrumentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/SwapToFoodInstrument", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function SwapToFoodInstrument(ByVal SerNum As String, ByVal xBE As String) As String
            ' Takes the same two strings as PostToFoodInstrument and differs only in the operation
            ' name. Putting one operation's name string in the other's methods would silently call
            ' the wrong operation with the same arguments.
            Dim results() As Object = Me.Invoke("SwapToFoodInstrument", New Object() {SerNum, xBE})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSwapToFoodInstrument(ByVal SerNum As String, ByVal xBE As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The method-name string here must stay SwapToFoodInstrument so that the Begin path
            ' uses the same SOAP action as the synchronous call.
            Return Me.BeginInvoke("SwapToFoodInstrument", New Object() {SerNum, xBE}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSwapToFoodInstrument(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SwapToFoodInstrumentAsync(ByVal SerNum As String, ByVal xBE As String)
            ' Forwards with Nothing as userState.
            Me.SwapToFoodInstrumentAsync(SerNum, xBE, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SwapToFoodInstrumentAsync(ByVal SerNum As String, ByVal xBE As String, ByVal userState As Object)
            If (Me.SwapToFoodInstrumentOperationCompleted Is Nothing) Then
                Me.SwapToFoodInstrumentOperationCompleted = AddressOf Me.OnSwapToFoodInstrumentOperationCompleted
            End If
            ' The reply is delivered through OnSwapToFoodInstrumentOperationCompleted, not
            ' returned from this method.
            Me.InvokeAsync("SwapToFoodInstrument", New Object() {SerNum, xBE}, Me.SwapToFoodInstrumentOperationCompleted, userState)
        End Sub
        
        Private Sub OnSwapToFoodInstrumentOperationCompleted(ByVal arg As Object)
            ' Skips building event args when no handler is attached.
            If (Not (Me.SwapToFoodInstrumentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SwapToFoodInstrumentCompleted(Me, New SwapToFoodInstrumentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/GetBankException", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetBankException(ByVal LogID As Integer) As String
            ' LogID is an Integer, so it is boxed into the array and serialized as an XML int.
            ' Unlike the string parameters, it can never be sent as Nothing; a 0 is sent as 0.
            Dim results() As Object = Me.Invoke("GetBankException", New Object() {LogID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetBankException(ByVal LogID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Boxing LogID here matches the synchronous path, so both produce the same request
            ' body for the same number.
            Return Me.BeginInvoke("GetBankException", New Object() {LogID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetBankException(ByVal asyncResult As System.IAsyncResult) As String
            ' Index 0 holds the returned string. A nil reply yields Nothing.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetBankExceptionAsync(ByVal LogID As Integer)
            ' Forwards with Nothing as userState.
            Me.GetBankExceptionAsync(LogID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetBankExceptionAsync(ByVal LogID As Integer, ByVal userState As Object)
            If (Me.GetBankExceptionOperationCompleted Is Nothing) Then
                Me.GetBankExceptionOperationCompleted = AddressOf Me.OnGetBankExceptionOperationCompleted
            End If
            ' Because LogID is a value type, the request is never missing this element.
            Me.InvokeAsync("GetBankException", New Object() {LogID}, Me.GetBankExceptionOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetBankExceptionOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetBankExceptionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the four completion values into the typed args. Error must be checked
                ' before the result is used.
                RaiseEvent GetBankExceptionCompleted(Me, New GetBankExceptionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/SaveBankExceptionAndHistory", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function SaveBankExceptionAndHistory(ByVal xBE As String, ByVal xBEH As String) As String
            ' Sends two separate string payloads in one request, xBE then xBEH, so the service
            ' receives both together. Swapping them in the array would send each under the other's
            ' element name.
            Dim results() As Object = Me.Invoke("SaveBankExceptionAndHistory", New Object() {xBE, xBEH})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveBankExceptionAndHistory(ByVal xBE As String, ByVal xBEH As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Keep the same xBE, xBEH order as the synchronous SaveBankExceptionAndHistory.
            Return Me.BeginInvoke("SaveBankExceptionAndHistory", New Object() {xBE, xBEH}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveBankExceptionAndHistory(ByVal asyncResult As System.IAsyncResult) As String
            ' Any failure of the save surfaces here as an exception, not through the return value.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveBankExceptionAndHistoryAsync(ByVal xBE As String, ByVal xBEH As String)
            ' Forwards with Nothing as userState.
            Me.SaveBankExceptionAndHistoryAsync(xBE, xBEH, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveBankExceptionAndHistoryAsync(ByVal xBE As String, ByVal xBEH As String, ByVal userState As Object)
            If (Me.SaveBankExceptionAndHistoryOperationCompleted Is Nothing) Then
                Me.SaveBankExceptionAndHistoryOperationCompleted = AddressOf Me.OnSaveBankExceptionAndHistoryOperationCompleted
            End If
            ' Both payloads are queued together as one call. There is no separate completion for
            ' each payload.
            Me.InvokeAsync("SaveBankExceptionAndHistory", New Object() {xBE, xBEH}, Me.SaveBankExceptionAndHistoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveBankExceptionAndHistoryOperationCompleted(ByVal arg As Object)
            ' The typed event fires only if a handler is attached when the save completes.
            If (Not (Me.SaveBankExceptionAndHistoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveBankExceptionAndHistoryCompleted(Me, New SaveBankExceptionAndHistoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/LoadAgencyVoucherAudit", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function LoadAgencyVoucherAudit(ByVal Agencyid As String, ByVal StartDate As Date, ByVal EndDate As Date) As String
            ' StartDate and EndDate are Date values serialized as XML dateTime. Unlike the string
            ' dates used elsewhere in this class, they are never Nothing and their text format is
            ' set by XmlSerializer. An unassigned Date goes out as Date.MinValue.
            Dim results() As Object = Me.Invoke("LoadAgencyVoucherAudit", New Object() {Agencyid, StartDate, EndDate})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginLoadAgencyVoucherAudit(ByVal Agencyid As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Both Date values are boxed into the array in the same order as the synchronous
            ' LoadAgencyVoucherAudit.
            Return Me.BeginInvoke("LoadAgencyVoucherAudit", New Object() {Agencyid, StartDate, EndDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndLoadAgencyVoucherAudit(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns index 0 of the reply, or throws the call's failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub LoadAgencyVoucherAuditAsync(ByVal Agencyid As String, ByVal StartDate As Date, ByVal EndDate As Date)
            ' Forwards with Nothing as userState.
            Me.LoadAgencyVoucherAuditAsync(Agencyid, StartDate, EndDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LoadAgencyVoucherAuditAsync(ByVal Agencyid As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal userState As Object)
            ' The delegate is created on the first asynchronous call and reused by later ones.
            If (Me.LoadAgencyVoucherAuditOperationCompleted Is Nothing) Then
                Me.LoadAgencyVoucherAuditOperationCompleted = AddressOf Me.OnLoadAgencyVoucherAuditOperationCompleted
            End If
            ' The three values go out as the request in this order. userState travels alongside
            ' without being sent.
            Me.InvokeAsync("LoadAgencyVoucherAudit", New Object() {Agencyid, StartDate, EndDate}, Me.LoadAgencyVoucherAuditOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
