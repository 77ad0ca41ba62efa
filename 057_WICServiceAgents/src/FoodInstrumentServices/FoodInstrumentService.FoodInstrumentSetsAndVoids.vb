' A SOAP client proxy over HTTP for eight remote operations that look up food instrument sets,
' items and history and void instruments. Each operation has the same five entry points: a
' blocking call, a Begin/End pair, two Async overloads and a private completion handler. The
' blocking method carries the SoapDocumentMethodAttribute that defines the wire format. The Begin
' and Async variants pass the same method-name string, so the base class reuses that method's
' metadata. Each Async path lazily creates one callback delegate per operation and stores it in a
' field. That callback turns the base class's generic completion arguments into the operation's
' own Completed event. Option Strict Off permits implicit narrowing and late binding, while Option
' Explicit On still requires every variable to be declared.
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
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFoodInstrumentsByFoodIn"& _ 
            "strumentSetID", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetFoodInstrumentsByFoodInstrumentSetID(ByVal FoodInstrumentSetID As String) As String
            ' Invoke finds the proxy method whose name matches this string and reads its
            ' SoapDocumentMethodAttribute. With Literal use and Wrapped style it writes each array
            ' element, by position, as a child of a wrapper element in the request namespace. It
            ' then blocks until the response arrives, and a SOAP fault is thrown as a
            ' SoapException.
            Dim results() As Object = Me.Invoke("GetFoodInstrumentsByFoodInstrumentSetID", New Object() {FoodInstrumentSetID})
            ' No parameter is ByRef, so the returned array carries only the return value, in slot
            ' 0. A response without a value yields Nothing as the String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFoodInstrumentsByFoodInstrumentSetID(ByVal FoodInstrumentSetID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once with an IAsyncResult, and the callback runs when the exchange
            ' finishes. The name string must exactly match the blocking method, because that
            ' method's attribute supplies the serialization rules; a typo fails at run time, not
            ' at compile time.
            Return Me.BeginInvoke("GetFoodInstrumentsByFoodInstrumentSetID", New Object() {FoodInstrumentSetID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFoodInstrumentsByFoodInstrumentSetID(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call is still running and rethrows any fault or transport
            ' error raised during the exchange. The asyncResult must be the one returned by the
            ' matching Begin method.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Unpacked exactly as in the blocking call, so both paths return the same string for
            ' the same response.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFoodInstrumentsByFoodInstrumentSetIDAsync(ByVal FoodInstrumentSetID As String)
            ' Passing Nothing as userState leaves the Completed handler nothing to tell
            ' overlapping calls of this operation apart.
            Me.GetFoodInstrumentsByFoodInstrumentSetIDAsync(FoodInstrumentSetID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFoodInstrumentsByFoodInstrumentSetIDAsync(ByVal FoodInstrumentSetID As String, ByVal userState As Object)
            ' The delegate is built on the first Async call and cached in the field, so later
            ' calls reuse one instance rather than allocating a new one each time.
            If (Me.GetFoodInstrumentsByFoodInstrumentSetIDOperationCompleted Is Nothing) Then
                ' AddressOf binds the private handler below; InvokeAsync accepts it because the
                ' handler takes a single Object argument.
                Me.GetFoodInstrumentsByFoodInstrumentSetIDOperationCompleted = AddressOf Me.OnGetFoodInstrumentsByFoodInstrumentSetIDOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context through an AsyncOperation,
            ' so the callback is posted back there, for example to the UI thread in a Windows
            ' Forms app. Exceptions are not thrown to the caller; they arrive later in the
            ' completion arguments.
            Me.InvokeAsync("GetFoodInstrumentsByFoodInstrumentSetID", New Object() {FoodInstrumentSetID}, Me.GetFoodInstrumentsByFoodInstrumentSetIDOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs on the captured context once the exchange ends, whether it succeeded, failed or was
        ''' cancelled.
        ''' </summary>
        Private Sub OnGetFoodInstrumentsByFoodInstrumentSetIDOperationCompleted(ByVal arg As Object)
            ' GetFoodInstrumentsByFoodInstrumentSetIDCompletedEvent is the hidden backing field
            ' Visual Basic creates for the event. It is Nothing when no handler is attached, and
            ' then the result, including any error, is dropped without notice.
            If (Not (Me.GetFoodInstrumentsByFoodInstrumentSetIDCompletedEvent) Is Nothing) Then
                ' The base class hands the callback an InvokeCompletedEventArgs. Its Results is
                ' the same kind of array Invoke returns, with the return value in slot 0.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState are passed through unchanged. Cancelled becomes
                ' True when CancelAsync from the base class is called with the same userState
                ' while the call is pending.
                RaiseEvent GetFoodInstrumentsByFoodInstrumentSetIDCompleted(Me, New GetFoodInstrumentsByFoodInstrumentSetIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFoodInstrumentSet", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetFoodInstrumentSet(ByVal foodInstrumentSerialNumber As String) As String
            ' With the Wrapped style, the parameter name becomes the element name in the message,
            ' so renaming foodInstrumentSerialNumber changes what the server receives, even though
            ' Visual Basic callers compile as before.
            Dim results() As Object = Me.Invoke("GetFoodInstrumentSet", New Object() {foodInstrumentSerialNumber})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFoodInstrumentSet(ByVal foodInstrumentSerialNumber As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same single-value array as the blocking call; both must change together if the
            ' operation gains a parameter.
            Return Me.BeginInvoke("GetFoodInstrumentSet", New Object() {foodInstrumentSerialNumber}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFoodInstrumentSet(ByVal asyncResult As System.IAsyncResult) As String
            ' Any SOAP fault raised by GetFoodInstrumentSet surfaces here, not in the Begin call
            ' or the callback.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Slot 0 holds the service's string result for the serial number sent.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFoodInstrumentSetAsync(ByVal foodInstrumentSerialNumber As String)
            ' Shorthand for the overload below with no userState.
            Me.GetFoodInstrumentSetAsync(foodInstrumentSerialNumber, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFoodInstrumentSetAsync(ByVal foodInstrumentSerialNumber As String, ByVal userState As Object)
            ' This delegate field belongs to this operation only, so each operation routes to its
            ' own handler even when several run at once.
            If (Me.GetFoodInstrumentSetOperationCompleted Is Nothing) Then
                Me.GetFoodInstrumentSetOperationCompleted = AddressOf Me.OnGetFoodInstrumentSetOperationCompleted
            End If
            ' Returns immediately; the GetFoodInstrumentSetCompleted event reports the result
            ' later.
            Me.InvokeAsync("GetFoodInstrumentSet", New Object() {foodInstrumentSerialNumber}, Me.GetFoodInstrumentSetOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFoodInstrumentSetOperationCompleted(ByVal arg As Object)
            ' Checks the event's backing field, so the typed arguments are built only when someone
            ' is listening.
            If (Not (Me.GetFoodInstrumentSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Any server error is carried in the Error argument, not thrown on the callback
                ' thread.
                RaiseEvent GetFoodInstrumentSetCompleted(Me, New GetFoodInstrumentSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/VoidFoodInstrument", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function VoidFoodInstrument(ByVal SerialNumber As String, ByVal voidDate As Date, ByVal reasonCode As String, ByVal toReprint As Boolean, ByVal fisets As String, ByVal mode As ModeEnum, ByVal reprintReason As ReprintReasonEnum, ByVal benefitsRePrintReasonEnum As BenefitsRePrintReasonEnum) As String
            ' The eight values must stay in the same order as the parameter list, because Invoke
            ' maps them to message elements by position. Date is sent as an XML dateTime, and the
            ' Date's Kind can affect the time-zone part of the text. The two enum-typed values go
            ' through the XML serializer along with the rest.
            Dim results() As Object = Me.Invoke("VoidFoodInstrument", New Object() {SerialNumber, voidDate, reasonCode, toReprint, fisets, mode, reprintReason, benefitsRePrintReasonEnum})
            ' The void outcome comes back only as this string; the proxy does not inspect or
            ' validate it.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginVoidFoodInstrument(ByVal SerialNumber As String, ByVal voidDate As Date, ByVal reasonCode As String, ByVal toReprint As Boolean, ByVal fisets As String, ByVal mode As ModeEnum, ByVal reprintReason As ReprintReasonEnum, ByVal benefitsRePrintReasonEnum As BenefitsRePrintReasonEnum, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The eight-value array is written out again here, and again in the blocking and Async
            ' versions. Adding or reordering a parameter means editing all three arrays to match
            ' the blocking method's signature.
            Return Me.BeginInvoke("VoidFoodInstrument", New Object() {SerialNumber, voidDate, reasonCode, toReprint, fisets, mode, reprintReason, benefitsRePrintReasonEnum}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndVoidFoodInstrument(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the void request ends; callers who must know whether the void succeeded
            ' have to call this rather than rely only on the Begin callback.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same slot-0 string as the blocking VoidFoodInstrument returns.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub VoidFoodInstrumentAsync(ByVal SerialNumber As String, ByVal voidDate As Date, ByVal reasonCode As String, ByVal toReprint As Boolean, ByVal fisets As String, ByVal mode As ModeEnum, ByVal reprintReason As ReprintReasonEnum, ByVal benefitsRePrintReasonEnum As BenefitsRePrintReasonEnum)
            ' Forwards all eight values unchanged and adds a Nothing userState.
            Me.VoidFoodInstrumentAsync(SerialNumber, voidDate, reasonCode, toReprint, fisets, mode, reprintReason, benefitsRePrintReasonEnum, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub VoidFoodInstrumentAsync(ByVal SerialNumber As String, ByVal voidDate As Date, ByVal reasonCode As String, ByVal toReprint As Boolean, ByVal fisets As String, ByVal mode As ModeEnum, ByVal reprintReason As ReprintReasonEnum, ByVal benefitsRePrintReasonEnum As BenefitsRePrintReasonEnum, ByVal userState As Object)
            ' Created once per proxy instance, so every void issued through this object shares one
            ' handler.
            If (Me.VoidFoodInstrumentOperationCompleted Is Nothing) Then
                Me.VoidFoodInstrumentOperationCompleted = AddressOf Me.OnVoidFoodInstrumentOperationCompleted
            End If
            ' The array here must match the one in the blocking method element for element, or the
            ' asynchronous path sends a different message than the blocking one.
            Me.InvokeAsync("VoidFoodInstrument", New Object() {SerialNumber, voidDate, reasonCode, toReprint, fisets, mode, reprintReason, benefitsRePrintReasonEnum}, Me.VoidFoodInstrumentOperationCompleted, userState)
        End Sub
        
        Private Sub OnVoidFoodInstrumentOperationCompleted(ByVal arg As Object)
            ' With no handler attached, a failed asynchronous void is never reported to the
            ' caller.
            If (Not (Me.VoidFoodInstrumentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' VoidFoodInstrumentCompletedEventArgs wraps Results so handlers read the string
                ' result in a typed form.
                RaiseEvent VoidFoodInstrumentCompleted(Me, New VoidFoodInstrumentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/VoidFoodInstrumentEbt", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function VoidFoodInstrumentEbt(ByVal FoodInstrumentId As String, ByVal voidDate As Date, ByVal reasonCode As String, ByVal UserID As String) As String
            ' Unlike GetFoodInstrumentItems, which takes an Integer, the identifier here is a
            ' String, and it is sent as text in an element named FoodInstrumentId. A voidDate such
            ' as midnight with an unspecified Kind is written without an offset.
            Dim results() As Object = Me.Invoke("VoidFoodInstrumentEbt", New Object() {FoodInstrumentId, voidDate, reasonCode, UserID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginVoidFoodInstrumentEbt(ByVal FoodInstrumentId As String, ByVal voidDate As Date, ByVal reasonCode As String, ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Four values in the same order as the blocking call; UserID travels last.
            Return Me.BeginInvoke("VoidFoodInstrumentEbt", New Object() {FoodInstrumentId, voidDate, reasonCode, UserID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndVoidFoodInstrumentEbt(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any error from the EBT void call, so wrap it in the same handling used for
            ' the blocking call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The reply string is returned as sent, with no parsing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub VoidFoodInstrumentEbtAsync(ByVal FoodInstrumentId As String, ByVal voidDate As Date, ByVal reasonCode As String, ByVal UserID As String)
            ' Adds a Nothing userState to the four forwarded arguments.
            Me.VoidFoodInstrumentEbtAsync(FoodInstrumentId, voidDate, reasonCode, UserID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub VoidFoodInstrumentEbtAsync(ByVal FoodInstrumentId As String, ByVal voidDate As Date, ByVal reasonCode As String, ByVal UserID As String, ByVal userState As Object)
            ' Lazily creates the callback for this operation only.
            If (Me.VoidFoodInstrumentEbtOperationCompleted Is Nothing) Then
                Me.VoidFoodInstrumentEbtOperationCompleted = AddressOf Me.OnVoidFoodInstrumentEbtOperationCompleted
            End If
            ' Fires VoidFoodInstrumentEbtCompleted later on the captured context.
            Me.InvokeAsync("VoidFoodInstrumentEbt", New Object() {FoodInstrumentId, voidDate, reasonCode, UserID}, Me.VoidFoodInstrumentEbtOperationCompleted, userState)
        End Sub
        
        Private Sub OnVoidFoodInstrumentEbtOperationCompleted(ByVal arg As Object)
            ' Skips all work when VoidFoodInstrumentEbtCompleted has no subscribers.
            If (Not (Me.VoidFoodInstrumentEbtCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Cancelled is set when CancelAsync is called with the userState given to this
                ' call.
                RaiseEvent VoidFoodInstrumentEbtCompleted(Me, New VoidFoodInstrumentEbtCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/EbtVoidLogAsEbtPending", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function EbtVoidLogAsEbtPending(ByVal ErrorCode As String, ByVal householdID As String, ByVal StateWicId As String, ByVal HouseholdChangeId As String) As String
            ' All four parameters are Strings, so the compiler cannot catch swapped arguments.
            ' Passing a household identifier where StateWicId belongs compiles and is sent in the
            ' wrong element.
            Dim results() As Object = Me.Invoke("EbtVoidLogAsEbtPending", New Object() {ErrorCode, householdID, StateWicId, HouseholdChangeId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginEbtVoidLogAsEbtPending(ByVal ErrorCode As String, ByVal householdID As String, ByVal StateWicId As String, ByVal HouseholdChangeId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Keep this order identical to the blocking call: ErrorCode, householdID, StateWicId,
            ' HouseholdChangeId.
            Return Me.BeginInvoke("EbtVoidLogAsEbtPending", New Object() {ErrorCode, householdID, StateWicId, HouseholdChangeId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndEbtVoidLogAsEbtPending(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke both waits and surfaces failures, so calling it is the only way the
            ' Begin/End path learns of a fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub EbtVoidLogAsEbtPendingAsync(ByVal ErrorCode As String, ByVal householdID As String, ByVal StateWicId As String, ByVal HouseholdChangeId As String)
            ' No userState is given, so overlapping calls are indistinguishable in the handler.
            Me.EbtVoidLogAsEbtPendingAsync(ErrorCode, householdID, StateWicId, HouseholdChangeId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub EbtVoidLogAsEbtPendingAsync(ByVal ErrorCode As String, ByVal householdID As String, ByVal StateWicId As String, ByVal HouseholdChangeId As String, ByVal userState As Object)
            ' The cached delegate is shared by all EbtVoidLogAsEbtPending calls made through this
            ' proxy instance.
            If (Me.EbtVoidLogAsEbtPendingOperationCompleted Is Nothing) Then
                Me.EbtVoidLogAsEbtPendingOperationCompleted = AddressOf Me.OnEbtVoidLogAsEbtPendingOperationCompleted
            End If
            ' Returns before the server is contacted; the outcome comes back through the
            ' EbtVoidLogAsEbtPendingCompleted event.
            Me.InvokeAsync("EbtVoidLogAsEbtPending", New Object() {ErrorCode, householdID, StateWicId, HouseholdChangeId}, Me.EbtVoidLogAsEbtPendingOperationCompleted, userState)
        End Sub
        
        Private Sub OnEbtVoidLogAsEbtPendingOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the reply is discarded.
            If (Not (Me.EbtVoidLogAsEbtPendingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed arguments expose the string result together with any error.
                RaiseEvent EbtVoidLogAsEbtPendingCompleted(Me, New EbtVoidLogAsEbtPendingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFisByLastUseDate", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetFisByLastUseDate(ByVal householdId As String, ByVal stateWicId As String, ByVal dt As Date, ByVal agencyId As String) As String
            ' dt is a Date and the other three values are Strings. The order householdId,
            ' stateWicId, dt, agencyId must match the message the server expects, because the
            ' values are placed by position.
            Dim results() As Object = Me.Invoke("GetFisByLastUseDate", New Object() {householdId, stateWicId, dt, agencyId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFisByLastUseDate(ByVal householdId As String, ByVal stateWicId As String, ByVal dt As Date, ByVal agencyId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same four-value array as the blocking call, handed to BeginInvoke with the callback.
            Return Me.BeginInvoke("GetFisByLastUseDate", New Object() {householdId, stateWicId, dt, agencyId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFisByLastUseDate(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for completion if needed and rethrows any fault from GetFisByLastUseDate.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFisByLastUseDateAsync(ByVal householdId As String, ByVal stateWicId As String, ByVal dt As Date, ByVal agencyId As String)
            ' Delegates to the full overload with Nothing as userState.
            Me.GetFisByLastUseDateAsync(householdId, stateWicId, dt, agencyId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFisByLastUseDateAsync(ByVal householdId As String, ByVal stateWicId As String, ByVal dt As Date, ByVal agencyId As String, ByVal userState As Object)
            ' Built on first use and kept for later calls.
            If (Me.GetFisByLastUseDateOperationCompleted Is Nothing) Then
                Me.GetFisByLastUseDateOperationCompleted = AddressOf Me.OnGetFisByLastUseDateOperationCompleted
            End If
            ' Errors from this call reach the caller only through GetFisByLastUseDateCompleted.
            Me.InvokeAsync("GetFisByLastUseDate", New Object() {householdId, stateWicId, dt, agencyId}, Me.GetFisByLastUseDateOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFisByLastUseDateOperationCompleted(ByVal arg As Object)
            ' Nothing is raised unless a handler is attached.
            If (Not (Me.GetFisByLastUseDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds GetFisByLastUseDateCompletedEventArgs from the generic completion
                ' arguments.
                RaiseEvent GetFisByLastUseDateCompleted(Me, New GetFisByLastUseDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFISetHistory", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetFISetHistory(ByVal stateWicId As String) As String
            ' Takes the same single stateWicId as GetFIHistory and differs only in the operation
            ' name. Mixing up the two names still compiles but calls a different server operation.
            Dim results() As Object = Me.Invoke("GetFISetHistory", New Object() {stateWicId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFISetHistory(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The string must read GetFISetHistory, not GetFIHistory, or the other operation's
            ' metadata and action are used.
            Return Me.BeginInvoke("GetFISetHistory", New Object() {stateWicId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFISetHistory(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any server fault for the set-history request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFISetHistoryAsync(ByVal stateWicId As String)
            ' Forwards with Nothing as userState.
            Me.GetFISetHistoryAsync(stateWicId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFISetHistoryAsync(ByVal stateWicId As String, ByVal userState As Object)
            ' Uses its own delegate field, separate from GetFIHistory's.
            If (Me.GetFISetHistoryOperationCompleted Is Nothing) Then
                Me.GetFISetHistoryOperationCompleted = AddressOf Me.OnGetFISetHistoryOperationCompleted
            End If
            ' Returns at once; the outcome is reported through GetFISetHistoryCompleted.
            Me.InvokeAsync("GetFISetHistory", New Object() {stateWicId}, Me.GetFISetHistoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFISetHistoryOperationCompleted(ByVal arg As Object)
            ' Handlers attached to GetFIHistoryCompleted are not notified by this operation.
            If (Not (Me.GetFISetHistoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the generic completion data in the set-history event argument type.
                RaiseEvent GetFISetHistoryCompleted(Me, New GetFISetHistoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFIHistory", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetFIHistory(ByVal stateWicId As String) As String
            ' Differs from GetFISetHistory only in the operation name sent, so the method name,
            ' the string here and the SOAP action must stay in step.
            Dim results() As Object = Me.Invoke("GetFIHistory", New Object() {stateWicId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFIHistory(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The name string selects the blocking method's attribute, and with it the SOAP action
            ' sent for this call.
            Return Me.BeginInvoke("GetFIHistory", New Object() {stateWicId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFIHistory(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits and rethrows any fault for the instrument-history request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFIHistoryAsync(ByVal stateWicId As String)
            ' Forwards with Nothing as userState.
            Me.GetFIHistoryAsync(stateWicId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFIHistoryAsync(ByVal stateWicId As String, ByVal userState As Object)
            ' Lazily creates this operation's own callback.
            If (Me.GetFIHistoryOperationCompleted Is Nothing) Then
                Me.GetFIHistoryOperationCompleted = AddressOf Me.OnGetFIHistoryOperationCompleted
            End If
            ' Queues the request and returns; GetFIHistoryCompleted reports the result.
            Me.InvokeAsync("GetFIHistory", New Object() {stateWicId}, Me.GetFIHistoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFIHistoryOperationCompleted(ByVal arg As Object)
            ' When no handler is attached, the result is dropped.
            If (Not (Me.GetFIHistoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the results and status into the typed event arguments.
                RaiseEvent GetFIHistoryCompleted(Me, New GetFIHistoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFoodInstrumentItems", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetFoodInstrumentItems(ByVal foodInstrumentId As Integer) As String
            ' The Integer is boxed into the object array and written as an XML int, so values
            ' outside the Integer range cannot be passed.
            Dim results() As Object = Me.Invoke("GetFoodInstrumentItems", New Object() {foodInstrumentId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFoodInstrumentItems(ByVal foodInstrumentId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same boxed Integer as the blocking call, with the callback and state added.
            Return Me.BeginInvoke("GetFoodInstrumentItems", New Object() {foodInstrumentId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFoodInstrumentItems(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for completion if needed and rethrows any error from the items request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFoodInstrumentItemsAsync(ByVal foodInstrumentId As Integer)
            ' Adds a Nothing userState.
            Me.GetFoodInstrumentItemsAsync(foodInstrumentId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFoodInstrumentItemsAsync(ByVal foodInstrumentId As Integer, ByVal userState As Object)
            ' Built once and reused by every later GetFoodInstrumentItemsAsync call.
            If (Me.GetFoodInstrumentItemsOperationCompleted Is Nothing) Then
                Me.GetFoodInstrumentItemsOperationCompleted = AddressOf Me.OnGetFoodInstrumentItemsOperationCompleted
            End If
            ' Returns before the reply arrives; GetFoodInstrumentItemsCompleted reports the
            ' result.
            Me.InvokeAsync("GetFoodInstrumentItems", New Object() {foodInstrumentId}, Me.GetFoodInstrumentItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFoodInstrumentItemsOperationCompleted(ByVal arg As Object)
            ' No typed arguments are built when GetFoodInstrumentItemsCompleted has no handler.
            If (Not (Me.GetFoodInstrumentItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The result string, or the error, reaches handlers through
                ' GetFoodInstrumentItemsCompletedEventArgs.
                RaiseEvent GetFoodInstrumentItemsCompleted(Me, New GetFoodInstrumentItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
