' Client-side proxy calls for a SOAP service's food-instrument operations: voids, set and item
' lookups, and histories. Each operation is offered three ways on the SoapHttpClientProtocol base.
' One is a blocking call through Invoke. Another is a Begin/End pair over BeginInvoke and
' EndInvoke. The third is an event-based Async call that goes through InvokeAsync, then a private
' On…OperationCompleted callback, then a public …Completed event. Every form passes the operation
' name string and an object array of the arguments in declared order, and each shown result is
' element zero of the returned array cast to String. The completion delegates are created lazily
' and kept in fields shared by every call on one instance.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FoodInstrumentServices
    
    Partial Public Class FoodInstrumentService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        
        ''' <summary>
        ''' Starts the call without blocking the caller. The reply is delivered only through the
        ''' GetFoodInstrumentByIDCompleted event, and userState comes back unchanged in the event
        ''' args so a handler can tell concurrent calls apart.
        ''' </summary>
        Public Overloads Sub GetFoodInstrumentByIDAsync(ByVal foodInstrumentFoodInstrumentID As String, ByVal userState As Object)
            ' The delegate is built on first use and cached in the field, so repeated calls hand
            ' InvokeAsync the same callback instead of allocating a new one each time.
            If (Me.GetFoodInstrumentByIDOperationCompleted Is Nothing) Then
                Me.GetFoodInstrumentByIDOperationCompleted = AddressOf Me.OnGetFoodInstrumentByIDOperationCompleted
            End If
            ' The name string must match the synchronous proxy method, because the base class
            ' finds the SOAP action, namespaces and extension attributes by that name; a typo
            ' fails at run time, not at compile time.
            Me.InvokeAsync("GetFoodInstrumentByID", New Object() {foodInstrumentFoodInstrumentID}, Me.GetFoodInstrumentByIDOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when InvokeAsync finishes, receiving the base class's InvokeCompletedEventArgs
        ''' typed as Object, and turns it into the operation-specific event.
        ''' </summary>
        Private Sub OnGetFoodInstrumentByIDOperationCompleted(ByVal arg As Object)
            ' Visual Basic backs each event with a hidden field named after the event plus
            ' "Event". When no handler is attached, that field is Nothing, the reply is dropped
            ' silently, and any error it carried never surfaces.
            If (Not (Me.GetFoodInstrumentByIDCompletedEvent) Is Nothing) Then
                ' The cast cannot fail for a callback registered through InvokeAsync, since the
                ' base class always passes this args type.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error and Cancelled are forwarded as they are rather than thrown here,
                ' so a handler must check Error and Cancelled before trusting the result.
                RaiseEvent GetFoodInstrumentByIDCompleted(Me, New GetFoodInstrumentByIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFoodInstrumentsByFoodInstrumentSetID", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetFoodInstrumentsByFoodInstrumentSetID(ByVal FoodInstrumentSetID As String) As String
            ' Invoke blocks until the response is read and returns the deserialized out values. A
            ' SOAP fault from the server is thrown to the caller instead of being returned in the
            ' array.
            Dim results() As Object = Me.Invoke("GetFoodInstrumentsByFoodInstrumentSetID", New Object() {FoodInstrumentSetID})
            ' Element zero holds the operation's return value. A missing or nil result element
            ' gives Nothing, which CType passes through as a Nothing string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFoodInstrumentsByFoodInstrumentSetID(ByVal FoodInstrumentSetID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once with an IAsyncResult. The callback, if any, runs when the response
            ' arrives, and the caller must pass that same IAsyncResult to
            ' EndGetFoodInstrumentsByFoodInstrumentSetID to get the value.
            Return Me.BeginInvoke("GetFoodInstrumentsByFoodInstrumentSetID", New Object() {FoodInstrumentSetID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFoodInstrumentsByFoodInstrumentSetID(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call is still running and rethrows any failure from the
            ' request, so errors surface here and not in BeginInvoke.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFoodInstrumentsByFoodInstrumentSetIDAsync(ByVal FoodInstrumentSetID As String)
            ' Convenience overload with no caller state: it passes Nothing so handlers receive
            ' Nothing as UserState.
            Me.GetFoodInstrumentsByFoodInstrumentSetIDAsync(FoodInstrumentSetID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFoodInstrumentsByFoodInstrumentSetIDAsync(ByVal FoodInstrumentSetID As String, ByVal userState As Object)
            ' Same lazy caching as the other Async methods; the delegate field is per instance and
            ' per operation.
            If (Me.GetFoodInstrumentsByFoodInstrumentSetIDOperationCompleted Is Nothing) Then
                Me.GetFoodInstrumentsByFoodInstrumentSetIDOperationCompleted = AddressOf Me.OnGetFoodInstrumentsByFoodInstrumentSetIDOperationCompleted
            End If
            ' The single argument is boxed into the array in the same position as the synchronous
            ' method's parameter, which the serializer relies on.
            Me.InvokeAsync("GetFoodInstrumentsByFoodInstrumentSetID", New Object() {FoodInstrumentSetID}, Me.GetFoodInstrumentsByFoodInstrumentSetIDOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion hook for the set-ID lookup; it is only reachable through the delegate cached
        ''' just above.
        ''' </summary>
        Private Sub OnGetFoodInstrumentsByFoodInstrumentSetIDOperationCompleted(ByVal arg As Object)
            ' Checks the hidden backing field of GetFoodInstrumentsByFoodInstrumentSetIDCompleted,
            ' so no args object is built when nobody is listening.
            If (Not (Me.GetFoodInstrumentsByFoodInstrumentSetIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raised args wrap the raw Results array; the string return value sits at
                ' index zero of it, as in the synchronous form.
                RaiseEvent GetFoodInstrumentsByFoodInstrumentSetIDCompleted(Me, New GetFoodInstrumentsByFoodInstrumentSetIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFoodInstrumentSet", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFoodInstrumentSet(ByVal foodInstrumentSerialNumber As String) As String
            ' The serial number is the only key sent. The reply is returned as a single string
            ' whose format the proxy does not inspect.
            Dim results() As Object = Me.Invoke("GetFoodInstrumentSet", New Object() {foodInstrumentSerialNumber})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFoodInstrumentSet(ByVal foodInstrumentSerialNumber As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin half for the set lookup: the same operation name and argument layout as the
            ' blocking call, so both paths reach the same server method.
            Return Me.BeginInvoke("GetFoodInstrumentSet", New Object() {foodInstrumentSerialNumber}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFoodInstrumentSet(ByVal asyncResult As System.IAsyncResult) As String
            ' Call exactly once per BeginGetFoodInstrumentSet result; the value is read from
            ' element zero just like the blocking version.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFoodInstrumentSetAsync(ByVal foodInstrumentSerialNumber As String)
            ' Forwards to the userState overload with Nothing as the state.
            Me.GetFoodInstrumentSetAsync(foodInstrumentSerialNumber, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFoodInstrumentSetAsync(ByVal foodInstrumentSerialNumber As String, ByVal userState As Object)
            ' Creates the GetFoodInstrumentSet completion delegate on the first asynchronous call
            ' only.
            If (Me.GetFoodInstrumentSetOperationCompleted Is Nothing) Then
                Me.GetFoodInstrumentSetOperationCompleted = AddressOf Me.OnGetFoodInstrumentSetOperationCompleted
            End If
            ' The result comes back later on GetFoodInstrumentSetCompleted, not from this Sub.
            Me.InvokeAsync("GetFoodInstrumentSet", New Object() {foodInstrumentSerialNumber}, Me.GetFoodInstrumentSetOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFoodInstrumentSetOperationCompleted(ByVal arg As Object)
            ' Without subscribers the finished call is ignored, including its Error.
            If (Not (Me.GetFoodInstrumentSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the outcome in the set-specific args type together with the caller's
                ' state.
                RaiseEvent GetFoodInstrumentSetCompleted(Me, New GetFoodInstrumentSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/VoidFoodInstrument", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function VoidFoodInstrument(ByVal SerialNumber As String, ByVal voidDate As Date, ByVal reasonCode As String, ByVal toReprint As Boolean, ByVal fisets As String, ByVal mode As ModeEnum, ByVal reprintReason As ReprintReasonEnum, ByVal benefitsRePrintReasonEnum As BenefitsRePrintReasonEnum) As String
            ' The eight values are sent positionally in parameter order, so adding, removing or
            ' reordering a parameter must change every array for this operation. XmlSerializer
            ' writes voidDate as an xsd dateTime and the three enum values by member name.
            Dim results() As Object = Me.Invoke("VoidFoodInstrument", New Object() {SerialNumber, voidDate, reasonCode, toReprint, fisets, mode, reprintReason, benefitsRePrintReasonEnum})
            ' The server's reply string is returned unchanged; void success or failure is whatever
            ' that string encodes.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginVoidFoodInstrument(ByVal SerialNumber As String, ByVal voidDate As Date, ByVal reasonCode As String, ByVal toReprint As Boolean, ByVal fisets As String, ByVal mode As ModeEnum, ByVal reprintReason As ReprintReasonEnum, ByVal benefitsRePrintReasonEnum As BenefitsRePrintReasonEnum, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Carries the same eight-value array as the blocking call, followed by the standard
            ' callback and state arguments that the base class keeps to itself.
            Return Me.BeginInvoke("VoidFoodInstrument", New Object() {SerialNumber, voidDate, reasonCode, toReprint, fisets, mode, reprintReason, benefitsRePrintReasonEnum}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndVoidFoodInstrument(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the void call ends if it has not yet finished, and rethrows a server
            ' fault here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub VoidFoodInstrumentAsync(ByVal SerialNumber As String, ByVal voidDate As Date, ByVal reasonCode As String, ByVal toReprint As Boolean, ByVal fisets As String, ByVal mode As ModeEnum, ByVal reprintReason As ReprintReasonEnum, ByVal benefitsRePrintReasonEnum As BenefitsRePrintReasonEnum)
            ' Passes all eight void arguments through unchanged and adds Nothing as the state.
            Me.VoidFoodInstrumentAsync(SerialNumber, voidDate, reasonCode, toReprint, fisets, mode, reprintReason, benefitsRePrintReasonEnum, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub VoidFoodInstrumentAsync(ByVal SerialNumber As String, ByVal voidDate As Date, ByVal reasonCode As String, ByVal toReprint As Boolean, ByVal fisets As String, ByVal mode As ModeEnum, ByVal reprintReason As ReprintReasonEnum, ByVal benefitsRePrintReasonEnum As BenefitsRePrintReasonEnum, ByVal userState As Object)
            ' The void operation's completion delegate is shared by all its Async calls on this
            ' instance.
            If (Me.VoidFoodInstrumentOperationCompleted Is Nothing) Then
                Me.VoidFoodInstrumentOperationCompleted = AddressOf Me.OnVoidFoodInstrumentOperationCompleted
            End If
            ' Same positional array as VoidFoodInstrument; the two arrays have to stay in step
            ' with the method signature.
            Me.InvokeAsync("VoidFoodInstrument", New Object() {SerialNumber, voidDate, reasonCode, toReprint, fisets, mode, reprintReason, benefitsRePrintReasonEnum}, Me.VoidFoodInstrumentOperationCompleted, userState)
        End Sub
        
        Private Sub OnVoidFoodInstrumentOperationCompleted(ByVal arg As Object)
            ' Tests the hidden VoidFoodInstrumentCompletedEvent field, which is Nothing until a
            ' handler is added.
            If (Not (Me.VoidFoodInstrumentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds the void-specific args from the base args without rethrowing Error.
                RaiseEvent VoidFoodInstrumentCompleted(Me, New VoidFoodInstrumentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/VoidFoodInstrumentEbt", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function VoidFoodInstrumentEbt(ByVal FoodInstrumentId As String, ByVal voidDate As Date, ByVal reasonCode As String, ByVal UserID As String) As String
            ' Unlike VoidFoodInstrument, this operation identifies the instrument by
            ' FoodInstrumentId and sends a UserID instead of reprint and mode options; the four
            ' values go in this exact order.
            Dim results() As Object = Me.Invoke("VoidFoodInstrumentEbt", New Object() {FoodInstrumentId, voidDate, reasonCode, UserID})
            ' Returns the server's string reply at index zero with no further interpretation.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginVoidFoodInstrumentEbt(ByVal FoodInstrumentId As String, ByVal voidDate As Date, ByVal reasonCode As String, ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of VoidFoodInstrumentEbt; the callback and asyncState are kept out of the
            ' SOAP argument array.
            Return Me.BeginInvoke("VoidFoodInstrumentEbt", New Object() {FoodInstrumentId, voidDate, reasonCode, UserID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndVoidFoodInstrumentEbt(ByVal asyncResult As System.IAsyncResult) As String
            ' Finishes a BeginVoidFoodInstrumentEbt call and yields its string result or throws
            ' its error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub VoidFoodInstrumentEbtAsync(ByVal FoodInstrumentId As String, ByVal voidDate As Date, ByVal reasonCode As String, ByVal UserID As String)
            ' No-state overload; the completion event will report Nothing as UserState.
            Me.VoidFoodInstrumentEbtAsync(FoodInstrumentId, voidDate, reasonCode, UserID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub VoidFoodInstrumentEbtAsync(ByVal FoodInstrumentId As String, ByVal voidDate As Date, ByVal reasonCode As String, ByVal UserID As String, ByVal userState As Object)
            ' Lazily creates the VoidFoodInstrumentEbt completion delegate so it is allocated at
            ' most once per instance.
            If (Me.VoidFoodInstrumentEbtOperationCompleted Is Nothing) Then
                Me.VoidFoodInstrumentEbtOperationCompleted = AddressOf Me.OnVoidFoodInstrumentEbtOperationCompleted
            End If
            ' Sends the same four-value array as the blocking form through the event-based path.
            Me.InvokeAsync("VoidFoodInstrumentEbt", New Object() {FoodInstrumentId, voidDate, reasonCode, UserID}, Me.VoidFoodInstrumentEbtOperationCompleted, userState)
        End Sub
        
        Private Sub OnVoidFoodInstrumentEbtOperationCompleted(ByVal arg As Object)
            ' No handler on VoidFoodInstrumentEbtCompleted means the outcome is discarded.
            If (Not (Me.VoidFoodInstrumentEbtCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent VoidFoodInstrumentEbtCompleted(Me, New VoidFoodInstrumentEbtCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/EbtVoidLogAsEbtPending", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function EbtVoidLogAsEbtPending(ByVal ErrorCode As String, ByVal householdID As String, ByVal StateWicId As String, ByVal HouseholdChangeId As String) As String
            ' The error code is the first value in the array and must stay first to match the
            ' service's parameter order; the household and change identifiers follow as strings.
            Dim results() As Object = Me.Invoke("EbtVoidLogAsEbtPending", New Object() {ErrorCode, householdID, StateWicId, HouseholdChangeId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginEbtVoidLogAsEbtPending(ByVal ErrorCode As String, ByVal householdID As String, ByVal StateWicId As String, ByVal HouseholdChangeId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous start for EbtVoidLogAsEbtPending with the same four positional values.
            Return Me.BeginInvoke("EbtVoidLogAsEbtPending", New Object() {ErrorCode, householdID, StateWicId, HouseholdChangeId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndEbtVoidLogAsEbtPending(ByVal asyncResult As System.IAsyncResult) As String
            ' Collects the reply for the Begin call above; an exception from the request appears
            ' here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub EbtVoidLogAsEbtPendingAsync(ByVal ErrorCode As String, ByVal householdID As String, ByVal StateWicId As String, ByVal HouseholdChangeId As String)
            ' Delegates to the full overload with Nothing as caller state.
            Me.EbtVoidLogAsEbtPendingAsync(ErrorCode, householdID, StateWicId, HouseholdChangeId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub EbtVoidLogAsEbtPendingAsync(ByVal ErrorCode As String, ByVal householdID As String, ByVal StateWicId As String, ByVal HouseholdChangeId As String, ByVal userState As Object)
            ' Shared, lazily built completion delegate for EbtVoidLogAsEbtPending.
            If (Me.EbtVoidLogAsEbtPendingOperationCompleted Is Nothing) Then
                Me.EbtVoidLogAsEbtPendingOperationCompleted = AddressOf Me.OnEbtVoidLogAsEbtPendingOperationCompleted
            End If
            ' The outcome is reported on EbtVoidLogAsEbtPendingCompleted, together with the
            ' supplied userState.
            Me.InvokeAsync("EbtVoidLogAsEbtPending", New Object() {ErrorCode, householdID, StateWicId, HouseholdChangeId}, Me.EbtVoidLogAsEbtPendingOperationCompleted, userState)
        End Sub
        
        Private Sub OnEbtVoidLogAsEbtPendingOperationCompleted(ByVal arg As Object)
            ' Only raises when EbtVoidLogAsEbtPendingCompleted has a subscriber.
            If (Not (Me.EbtVoidLogAsEbtPendingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent EbtVoidLogAsEbtPendingCompleted(Me, New EbtVoidLogAsEbtPendingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFisByLastUseDate", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFisByLastUseDate(ByVal householdId As String, ByVal stateWicId As String, ByVal dt As Date, ByVal agencyId As String) As String
            ' dt is the only typed value in the array. It is serialized as an xsd dateTime, so its
            ' Kind affects the time zone information sent.
            Dim results() As Object = Me.Invoke("GetFisByLastUseDate", New Object() {householdId, stateWicId, dt, agencyId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFisByLastUseDate(ByVal householdId As String, ByVal stateWicId As String, ByVal dt As Date, ByVal agencyId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of GetFisByLastUseDate, keeping the household, state, date and agency
            ' order of the blocking call.
            Return Me.BeginInvoke("GetFisByLastUseDate", New Object() {householdId, stateWicId, dt, agencyId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFisByLastUseDate(ByVal asyncResult As System.IAsyncResult) As String
            ' Ends the GetFisByLastUseDate call and unwraps element zero as String.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFisByLastUseDateAsync(ByVal householdId As String, ByVal stateWicId As String, ByVal dt As Date, ByVal agencyId As String)
            ' Calls the state-taking overload, passing Nothing as userState.
            Me.GetFisByLastUseDateAsync(householdId, stateWicId, dt, agencyId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFisByLastUseDateAsync(ByVal householdId As String, ByVal stateWicId As String, ByVal dt As Date, ByVal agencyId As String, ByVal userState As Object)
            ' First asynchronous use creates and stores the GetFisByLastUseDate completion
            ' delegate.
            If (Me.GetFisByLastUseDateOperationCompleted Is Nothing) Then
                Me.GetFisByLastUseDateOperationCompleted = AddressOf Me.OnGetFisByLastUseDateOperationCompleted
            End If
            ' The date is boxed into the argument array here just as in the synchronous call.
            Me.InvokeAsync("GetFisByLastUseDate", New Object() {householdId, stateWicId, dt, agencyId}, Me.GetFisByLastUseDateOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFisByLastUseDateOperationCompleted(ByVal arg As Object)
            ' The hidden backing field of GetFisByLastUseDateCompleted decides whether the event
            ' fires.
            If (Not (Me.GetFisByLastUseDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFisByLastUseDateCompleted(Me, New GetFisByLastUseDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFISetHistory", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFISetHistory(ByVal stateWicId As String) As String
            ' Takes the same single stateWicId as GetFIHistory but targets a separate operation,
            ' so the two replies come from different server methods.
            Dim results() As Object = Me.Invoke("GetFISetHistory", New Object() {stateWicId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFISetHistory(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin half of the set history lookup, keyed only by stateWicId.
            Return Me.BeginInvoke("GetFISetHistory", New Object() {stateWicId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFISetHistory(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for and returns the set history string, or throws the request's failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFISetHistoryAsync(ByVal stateWicId As String)
            ' No-state overload of GetFISetHistoryAsync.
            Me.GetFISetHistoryAsync(stateWicId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFISetHistoryAsync(ByVal stateWicId As String, ByVal userState As Object)
            ' Caches the set history completion delegate on first use.
            If (Me.GetFISetHistoryOperationCompleted Is Nothing) Then
                Me.GetFISetHistoryOperationCompleted = AddressOf Me.OnGetFISetHistoryOperationCompleted
            End If
            Me.InvokeAsync("GetFISetHistory", New Object() {stateWicId}, Me.GetFISetHistoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFISetHistoryOperationCompleted(ByVal arg As Object)
            ' Skips raising when no handler is attached to GetFISetHistoryCompleted.
            If (Not (Me.GetFISetHistoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFISetHistoryCompleted(Me, New GetFISetHistoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFIHistory", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetFIHistory(ByVal stateWicId As String) As String
            ' Same one-argument shape as GetFISetHistory; only the operation name string tells the
            ' two apart.
            Dim results() As Object = Me.Invoke("GetFIHistory", New Object() {stateWicId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFIHistory(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of GetFIHistory; the name string must match this operation, not the set
            ' history one.
            Return Me.BeginInvoke("GetFIHistory", New Object() {stateWicId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFIHistory(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the history string at index zero once the Begin call has finished.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFIHistoryAsync(ByVal stateWicId As String)
            ' Adds Nothing as the state and forwards to the full overload.
            Me.GetFIHistoryAsync(stateWicId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFIHistoryAsync(ByVal stateWicId As String, ByVal userState As Object)
            ' Lazily builds and stores the history completion delegate.
            If (Me.GetFIHistoryOperationCompleted Is Nothing) Then
                Me.GetFIHistoryOperationCompleted = AddressOf Me.OnGetFIHistoryOperationCompleted
            End If
            Me.InvokeAsync("GetFIHistory", New Object() {stateWicId}, Me.GetFIHistoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFIHistoryOperationCompleted(ByVal arg As Object)
            ' The event fires only when GetFIHistoryCompleted has listeners.
            If (Not (Me.GetFIHistoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFIHistoryCompleted(Me, New GetFIHistoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFoodInstrumentItems", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFoodInstrumentItems(ByVal foodInstrumentId As Integer) As String
            ' The only operation here with an Integer identifier. It is boxed into the array and
            ' serialized as an xsd int instead of a string.
            Dim results() As Object = Me.Invoke("GetFoodInstrumentItems", New Object() {foodInstrumentId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFoodInstrumentItems(ByVal foodInstrumentId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of the item lookup with the same boxed Integer argument.
            Return Me.BeginInvoke("GetFoodInstrumentItems", New Object() {foodInstrumentId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFoodInstrumentItems(ByVal asyncResult As System.IAsyncResult) As String
            ' Ends the item lookup and casts element zero to String.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFoodInstrumentItemsAsync(ByVal foodInstrumentId As Integer)
            ' Forwards to the state-taking overload, passing Nothing as the state.
            Me.GetFoodInstrumentItemsAsync(foodInstrumentId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFoodInstrumentItemsAsync(ByVal foodInstrumentId As Integer, ByVal userState As Object)
            ' Creates the item-lookup completion delegate once per instance.
            If (Me.GetFoodInstrumentItemsOperationCompleted Is Nothing) Then
                Me.GetFoodInstrumentItemsOperationCompleted = AddressOf Me.OnGetFoodInstrumentItemsOperationCompleted
            End If
            ' Starts the item lookup; the reply is delivered through
            ' OnGetFoodInstrumentItemsOperationCompleted, the delegate cached above.
            Me.InvokeAsync("GetFoodInstrumentItems", New Object() {foodInstrumentId}, Me.GetFoodInstrumentItemsOperationCompleted, userState)
        End Sub
        
    End Class

End Namespace
