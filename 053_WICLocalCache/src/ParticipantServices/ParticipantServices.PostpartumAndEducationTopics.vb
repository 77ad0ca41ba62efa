' Exposes remote service operations as client-side SOAP calls, most in three styles: a blocking
' call through Invoke, a Begin/End pair built on IAsyncResult, and an event-based XAsync method
' whose completion flows through a private OnXOperationCompleted handler into a public XCompleted
' event. Every style packs the arguments into an Object array in the exact order the remote
' operation declares them. The blocking and End methods read the return value from element 0 of
' the result array and cast it. The event path shares one SendOrPostCallback field per operation,
' bound lazily on first use and reused after that. A Begin call must be paired with its End call
' on the same IAsyncResult to obtain the result or surface a failure.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ParticipantServices
    
    Partial Public Class ParticipantServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Finishes a pending GetPrinterTrayRAWKIND call: EndInvoke waits for the response if
        ''' needed and rethrows any fault the call hit, so the cast of element 0 only runs on
        ''' success. Pass the IAsyncResult returned by the matching Begin call.
        ''' </summary>
        Public Function EndGetPrinterTrayRAWKIND(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Convenience overload that starts the call with a Nothing user state, so a handler of
        ''' GetPrinterTrayRAWKINDCompleted cannot tell this request apart from others started the
        ''' same way.
        ''' </summary>
        Public Overloads Sub GetPrinterTrayRAWKINDAsync(ByVal printerName As String, ByVal stateUsed As String, ByVal trayCombo As Integer)
            Me.GetPrinterTrayRAWKINDAsync(printerName, stateUsed, trayCombo, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based start: returns at once, and the result arrives later through
        ''' GetPrinterTrayRAWKINDCompleted carrying userState, which lets a caller match responses
        ''' to requests when several are in flight.
        ''' </summary>
        Public Overloads Sub GetPrinterTrayRAWKINDAsync(ByVal printerName As String, ByVal stateUsed As String, ByVal trayCombo As Integer, ByVal userState As Object)
            ' The callback delegate is created only once and then reused by every later call, so
            ' repeated calls do not allocate a new delegate each time.
            If (Me.GetPrinterTrayRAWKINDOperationCompleted Is Nothing) Then
                Me.GetPrinterTrayRAWKINDOperationCompleted = AddressOf Me.OnGetPrinterTrayRAWKINDOperationCompleted
            End If
            ' Arguments travel in the order printer name, state, tray combo; reordering this array
            ' would bind values to the wrong remote parameters.
            Me.InvokeAsync("GetPrinterTrayRAWKIND", New Object() {printerName, stateUsed, trayCombo}, Me.GetPrinterTrayRAWKINDOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler that InvokeAsync calls with an InvokeCompletedEventArgs; it turns the
        ''' raw outcome into the operation-specific event args.
        ''' </summary>
        Private Sub OnGetPrinterTrayRAWKINDOperationCompleted(ByVal arg As Object)
            ' Tests the event's backing delegate so the event args are only built when at least
            ' one handler is attached; with no subscribers the result is dropped.
            If (Not (Me.GetPrinterTrayRAWKINDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed on unchanged, so a failed or
                ' cancelled call still raises the event and handlers must check Error and
                ' Cancelled before using the result.
                RaiseEvent GetPrinterTrayRAWKINDCompleted(Me, New GetPrinterTrayRAWKINDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking call that returns printers for a state as a DataSet; the attributes set the
        ''' SOAP action and wrapped literal encoding and attach the compression SOAP extension to
        ''' this method's messages.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetPrintersForGivenState", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function [GetPrintersForGivenState](ByVal stateUsed As String) As System.Data.DataSet
            ' Invoke blocks the calling thread until the response is parsed and throws if the
            ' server returns a SOAP fault, so no value is returned on failure.
            Dim results() As Object = Me.Invoke("GetPrintersForGivenState", New Object() {stateUsed})
            ' Element 0 holds the deserialized return value; if the response carried no DataSet
            ' the cast yields Nothing rather than an empty DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking; callback runs when the response arrives and
        ''' asyncState is handed back on the IAsyncResult.
        ''' </summary>
        Public Function BeginGetPrintersForGivenState(ByVal stateUsed As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPrintersForGivenState", New Object() {stateUsed}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must be called once per Begin call; it rethrows any transport error or fault raised
        ''' while the request was running.
        ''' </summary>
        Public Function EndGetPrintersForGivenState(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Starts the lookup with no user state, leaving the completion event as the only way to
        ''' receive the DataSet.
        ''' </summary>
        Public Overloads Sub GetPrintersForGivenStateAsync(ByVal stateUsed As String)
            Me.GetPrintersForGivenStateAsync(stateUsed, Nothing)
        End Sub
        
        ''' <summary>
        ''' Shares the GetPrintersForGivenStateOperationCompleted field with every later call on
        ''' this instance; the handler is bound here on first use.
        ''' </summary>
        Public Overloads Sub GetPrintersForGivenStateAsync(ByVal stateUsed As String, ByVal userState As Object)
            If (Me.GetPrintersForGivenStateOperationCompleted Is Nothing) Then
                Me.GetPrintersForGivenStateOperationCompleted = AddressOf Me.OnGetPrintersForGivenStateOperationCompleted
            End If
            ' The single state argument is wrapped in a one-element array, matching the
            ' operation's lone parameter.
            Me.InvokeAsync("GetPrintersForGivenState", New Object() {stateUsed}, Me.GetPrintersForGivenStateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the completion outcome and raises GetPrintersForGivenStateCompleted only when
        ''' something is listening.
        ''' </summary>
        Private Sub OnGetPrintersForGivenStateOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPrintersForGivenStateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPrintersForGivenStateCompleted(Me, New GetPrintersForGivenStateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a household id and a user id and returns a string, through the same wrapped
        ''' literal encoding and compression extension as the other operations.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetSignature", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSignature(ByVal householdid As String, ByVal userid As String) As String
            ' Argument order is household id then user id; both are strings, so swapping them
            ' would compile but send the wrong values.
            Dim results() As Object = Me.Invoke("GetSignature", New Object() {householdid, userid})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Non-blocking form of GetSignature; keep the returned IAsyncResult and pass it to
        ''' EndGetSignature.
        ''' </summary>
        Public Function BeginGetSignature(ByVal householdid As String, ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSignature", New Object() {householdid, userid}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the string from element 0, or Nothing if the response held no value.
        ''' </summary>
        Public Function EndGetSignature(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts GetSignature with a Nothing user state and returns immediately.
        ''' </summary>
        Public Overloads Sub GetSignatureAsync(ByVal householdid As String, ByVal userid As String)
            Me.GetSignatureAsync(householdid, userid, Nothing)
        End Sub
        
        ''' <summary>
        ''' Binds the completion delegate lazily, then queues the call; the result is delivered only
        ''' through GetSignatureCompleted.
        ''' </summary>
        Public Overloads Sub GetSignatureAsync(ByVal householdid As String, ByVal userid As String, ByVal userState As Object)
            If (Me.GetSignatureOperationCompleted Is Nothing) Then
                Me.GetSignatureOperationCompleted = AddressOf Me.OnGetSignatureOperationCompleted
            End If
            Me.InvokeAsync("GetSignature", New Object() {householdid, userid}, Me.GetSignatureOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the finished GetSignature outcome into GetSignatureCompletedEventArgs, skipping
        ''' the work when no handler is attached.
        ''' </summary>
        Private Sub OnGetSignatureOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSignatureCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSignatureCompleted(Me, New GetSignatureCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a program id, an organization id and a program level and returns the server's
        ''' answer as a string, not a Boolean, so callers must interpret the text themselves.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/IsProgramInUse", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function IsProgramInUse(ByVal programId As Integer, ByVal organizationId As Integer, ByVal programLevel As String) As String
            ' The two Integer values are boxed into the Object array; the serializer writes them
            ' as integers, in the order program id, organization id, level.
            Dim results() As Object = Me.Invoke("IsProgramInUse", New Object() {programId, organizationId, programLevel})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form of IsProgramInUse; the three operation arguments come before the callback and
        ''' state parameters.
        ''' </summary>
        Public Function BeginIsProgramInUse(ByVal programId As Integer, ByVal organizationId As Integer, ByVal programLevel As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("IsProgramInUse", New Object() {programId, organizationId, programLevel}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes an IsProgramInUse call; a fault raised during the request surfaces here, not
        ''' in the Begin call.
        ''' </summary>
        Public Function EndIsProgramInUse(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Overload that forwards to the four-argument version with a Nothing user state.
        ''' </summary>
        Public Overloads Sub IsProgramInUseAsync(ByVal programId As Integer, ByVal organizationId As Integer, ByVal programLevel As String)
            Me.IsProgramInUseAsync(programId, organizationId, programLevel, Nothing)
        End Sub
        
        ''' <summary>
        ''' The delegate field is assigned only if still unset, so every IsProgramInUse async call
        ''' on this instance goes through the same handler.
        ''' </summary>
        Public Overloads Sub IsProgramInUseAsync(ByVal programId As Integer, ByVal organizationId As Integer, ByVal programLevel As String, ByVal userState As Object)
            If (Me.IsProgramInUseOperationCompleted Is Nothing) Then
                Me.IsProgramInUseOperationCompleted = AddressOf Me.OnIsProgramInUseOperationCompleted
            End If
            Me.InvokeAsync("IsProgramInUse", New Object() {programId, organizationId, programLevel}, Me.IsProgramInUseOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises IsProgramInUseCompleted with the raw outcome; with no handler attached the
        ''' outcome is discarded.
        ''' </summary>
        Private Sub OnIsProgramInUseOperationCompleted(ByVal arg As Object)
            If (Not (Me.IsProgramInUseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent IsProgramInUseCompleted(Me, New IsProgramInUseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends one state id string and returns a string result; the attributes bind it to the
        ''' HasChangeInRiskfactors SOAP action with wrapped literal messages.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/HasChangeInRiskfactors", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function HasChangeInRiskfactors(ByVal statewicid As String) As String
            ' A one-element array carries the state id; Invoke throws on a SOAP fault, so the next
            ' line only sees successful responses.
            Dim results() As Object = Me.Invoke("HasChangeInRiskfactors", New Object() {statewicid})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts HasChangeInRiskfactors without blocking; the caller must later pass the result to
        ''' EndHasChangeInRiskfactors.
        ''' </summary>
        Public Function BeginHasChangeInRiskfactors(ByVal statewicid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("HasChangeInRiskfactors", New Object() {statewicid}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the string result of a finished HasChangeInRiskfactors call, rethrowing any
        ''' failure recorded while it ran.
        ''' </summary>
        Public Function EndHasChangeInRiskfactors(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the risk-factor check with no user state attached.
        ''' </summary>
        Public Overloads Sub HasChangeInRiskfactorsAsync(ByVal statewicid As String)
            Me.HasChangeInRiskfactorsAsync(statewicid, Nothing)
        End Sub
        
        ''' <summary>
        ''' Reuses HasChangeInRiskfactorsOperationCompleted across calls, binding it to the private
        ''' handler the first time.
        ''' </summary>
        Public Overloads Sub HasChangeInRiskfactorsAsync(ByVal statewicid As String, ByVal userState As Object)
            If (Me.HasChangeInRiskfactorsOperationCompleted Is Nothing) Then
                Me.HasChangeInRiskfactorsOperationCompleted = AddressOf Me.OnHasChangeInRiskfactorsOperationCompleted
            End If
            Me.InvokeAsync("HasChangeInRiskfactors", New Object() {statewicid}, Me.HasChangeInRiskfactorsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the finished call into HasChangeInRiskfactorsCompletedEventArgs only when a
        ''' subscriber exists.
        ''' </summary>
        Private Sub OnHasChangeInRiskfactorsOperationCompleted(ByVal arg As Object)
            If (Not (Me.HasChangeInRiskfactorsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent HasChangeInRiskfactorsCompleted(Me, New HasChangeInRiskfactorsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a household id and a screening Date and returns a string; the Date is written as
        ''' an XML dateTime by the serializer.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DoesPregnantOrInfantHasMedicaid", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DoesPregnantOrInfantHasMedicaid(ByVal householdid As String, ByVal screenDate As Date) As String
            ' The Date is boxed after the household id; for a screenDate with only a date part
            ' set, the time portion sent is midnight.
            Dim results() As Object = Me.Invoke("DoesPregnantOrInfantHasMedicaid", New Object() {householdid, screenDate})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form; household id and screen date come first, followed by callback and state.
        ''' </summary>
        Public Function BeginDoesPregnantOrInfantHasMedicaid(ByVal householdid As String, ByVal screenDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DoesPregnantOrInfantHasMedicaid", New Object() {householdid, screenDate}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes a DoesPregnantOrInfantHasMedicaid call and returns element 0 as a string.
        ''' </summary>
        Public Function EndDoesPregnantOrInfantHasMedicaid(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards to the overload that takes a user state, passing Nothing.
        ''' </summary>
        Public Overloads Sub DoesPregnantOrInfantHasMedicaidAsync(ByVal householdid As String, ByVal screenDate As Date)
            Me.DoesPregnantOrInfantHasMedicaidAsync(householdid, screenDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily binds the completion delegate, then queues the call with the household id and
        ''' screen date.
        ''' </summary>
        Public Overloads Sub DoesPregnantOrInfantHasMedicaidAsync(ByVal householdid As String, ByVal screenDate As Date, ByVal userState As Object)
            If (Me.DoesPregnantOrInfantHasMedicaidOperationCompleted Is Nothing) Then
                Me.DoesPregnantOrInfantHasMedicaidOperationCompleted = AddressOf Me.OnDoesPregnantOrInfantHasMedicaidOperationCompleted
            End If
            Me.InvokeAsync("DoesPregnantOrInfantHasMedicaid", New Object() {householdid, screenDate}, Me.DoesPregnantOrInfantHasMedicaidOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises DoesPregnantOrInfantHasMedicaidCompleted with results, error, cancel flag and
        ''' user state copied from the invoke outcome.
        ''' </summary>
        Private Sub OnDoesPregnantOrInfantHasMedicaidOperationCompleted(ByVal arg As Object)
            If (Not (Me.DoesPregnantOrInfantHasMedicaidCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DoesPregnantOrInfantHasMedicaidCompleted(Me, New DoesPregnantOrInfantHasMedicaidCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Looks up a postpartum id for a state id and returns it as a string; its output is the
        ''' input that GetPostpartum takes.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetPostpartumId", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetPostpartumId(ByVal statewicid As String) As String
            ' Blocking request with a single state id argument.
            Dim results() As Object = Me.Invoke("GetPostpartumId", New Object() {statewicid})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form of GetPostpartumId.
        ''' </summary>
        Public Function BeginGetPostpartumId(ByVal statewicid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPostpartumId", New Object() {statewicid}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the id string for a finished GetPostpartumId call; an error recorded during the
        ''' request is rethrown here.
        ''' </summary>
        Public Function EndGetPostpartumId(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the id lookup with a Nothing user state.
        ''' </summary>
        Public Overloads Sub GetPostpartumIdAsync(ByVal statewicid As String)
            Me.GetPostpartumIdAsync(statewicid, Nothing)
        End Sub
        
        ''' <summary>
        ''' Binds GetPostpartumIdOperationCompleted on first use, then sends the state id
        ''' asynchronously.
        ''' </summary>
        Public Overloads Sub GetPostpartumIdAsync(ByVal statewicid As String, ByVal userState As Object)
            If (Me.GetPostpartumIdOperationCompleted Is Nothing) Then
                Me.GetPostpartumIdOperationCompleted = AddressOf Me.OnGetPostpartumIdOperationCompleted
            End If
            Me.InvokeAsync("GetPostpartumId", New Object() {statewicid}, Me.GetPostpartumIdOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetPostpartumIdCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnGetPostpartumIdOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPostpartumIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPostpartumIdCompleted(Me, New GetPostpartumIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Fetches postpartum data as a string for a postpartum id, such as one obtained from
        ''' GetPostpartumId.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetPostpartum", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPostpartum(ByVal postpartumid As String) As String
            ' Sends the postpartum id as the only argument and blocks until the reply arrives.
            Dim results() As Object = Me.Invoke("GetPostpartum", New Object() {postpartumid})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts GetPostpartum without blocking; pair it with EndGetPostpartum.
        ''' </summary>
        Public Function BeginGetPostpartum(ByVal postpartumid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPostpartum", New Object() {postpartumid}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Reads the string from element 0 of the finished call's results.
        ''' </summary>
        Public Function EndGetPostpartum(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the fetch with no user state.
        ''' </summary>
        Public Overloads Sub GetPostpartumAsync(ByVal postpartumid As String)
            Me.GetPostpartumAsync(postpartumid, Nothing)
        End Sub
        
        ''' <summary>
        ''' Reuses the GetPostpartumOperationCompleted delegate across calls, creating it only when
        ''' still Nothing.
        ''' </summary>
        Public Overloads Sub GetPostpartumAsync(ByVal postpartumid As String, ByVal userState As Object)
            If (Me.GetPostpartumOperationCompleted Is Nothing) Then
                Me.GetPostpartumOperationCompleted = AddressOf Me.OnGetPostpartumOperationCompleted
            End If
            Me.InvokeAsync("GetPostpartum", New Object() {postpartumid}, Me.GetPostpartumOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the invoke outcome into GetPostpartumCompletedEventArgs for subscribers.
        ''' </summary>
        Private Sub OnGetPostpartumOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPostpartumCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPostpartumCompleted(Me, New GetPostpartumCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no arguments and returns education topics as a string.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetWorkOnSiteEducationTopics", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetWorkOnSiteEducationTopics() As String
            ' New Object(-1) {} is a zero-length array, since the upper bound -1 leaves no
            ' elements; it tells Invoke the operation has no parameters.
            Dim results() As Object = Me.Invoke("GetWorkOnSiteEducationTopics", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form; only callback and state are passed, with the same empty argument array.
        ''' </summary>
        Public Function BeginGetWorkOnSiteEducationTopics(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetWorkOnSiteEducationTopics", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes GetWorkOnSiteEducationTopics and returns its string.
        ''' </summary>
        Public Function EndGetWorkOnSiteEducationTopics(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the topic fetch with a Nothing user state.
        ''' </summary>
        Public Overloads Sub GetWorkOnSiteEducationTopicsAsync()
            Me.GetWorkOnSiteEducationTopicsAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Binds the completion delegate once, then queues the parameterless call.
        ''' </summary>
        Public Overloads Sub GetWorkOnSiteEducationTopicsAsync(ByVal userState As Object)
            If (Me.GetWorkOnSiteEducationTopicsOperationCompleted Is Nothing) Then
                Me.GetWorkOnSiteEducationTopicsOperationCompleted = AddressOf Me.OnGetWorkOnSiteEducationTopicsOperationCompleted
            End If
            Me.InvokeAsync("GetWorkOnSiteEducationTopics", New Object(-1) {}, Me.GetWorkOnSiteEducationTopicsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetWorkOnSiteEducationTopicsCompleted only when it has subscribers.
        ''' </summary>
        Private Sub OnGetWorkOnSiteEducationTopicsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetWorkOnSiteEducationTopicsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetWorkOnSiteEducationTopicsCompleted(Me, New GetWorkOnSiteEducationTopicsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Filters secondary education topics by contact method, contact type, status and an active
        ''' flag, and returns them as a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetSecondaryEducationTopics", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetSecondaryEducationTopics(ByVal contactMethod As String, ByVal contactType As String, ByVal wicStatus As String, ByVal active As Boolean) As String
            ' Four arguments in order method, type, status, active; the Boolean is boxed and sent
            ' as an XML boolean, for example True becomes true on the wire.
            Dim results() As Object = Me.Invoke("GetSecondaryEducationTopics", New Object() {contactMethod, contactType, wicStatus, active})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form; the four filter values come before callback and asyncState.
        ''' </summary>
        Public Function BeginGetSecondaryEducationTopics(ByVal contactMethod As String, ByVal contactType As String, ByVal wicStatus As String, ByVal active As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSecondaryEducationTopics", New Object() {contactMethod, contactType, wicStatus, active}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes GetSecondaryEducationTopics, rethrowing any failure, and returns element 0 as
        ''' a string.
        ''' </summary>
        Public Function EndGetSecondaryEducationTopics(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards the four filters with a Nothing user state.
        ''' </summary>
        Public Overloads Sub GetSecondaryEducationTopicsAsync(ByVal contactMethod As String, ByVal contactType As String, ByVal wicStatus As String, ByVal active As Boolean)
            Me.GetSecondaryEducationTopicsAsync(contactMethod, contactType, wicStatus, active, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily binds the completion delegate and sends the four filters in declaration order.
        ''' </summary>
        Public Overloads Sub GetSecondaryEducationTopicsAsync(ByVal contactMethod As String, ByVal contactType As String, ByVal wicStatus As String, ByVal active As Boolean, ByVal userState As Object)
            If (Me.GetSecondaryEducationTopicsOperationCompleted Is Nothing) Then
                Me.GetSecondaryEducationTopicsOperationCompleted = AddressOf Me.OnGetSecondaryEducationTopicsOperationCompleted
            End If
            Me.InvokeAsync("GetSecondaryEducationTopics", New Object() {contactMethod, contactType, wicStatus, active}, Me.GetSecondaryEducationTopicsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetSecondaryEducationTopicsCompleted with the outcome when handlers are attached.
        ''' </summary>
        Private Sub OnGetSecondaryEducationTopicsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSecondaryEducationTopicsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSecondaryEducationTopicsCompleted(Me, New GetSecondaryEducationTopicsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sub with no return value: sends status, state id, birth date, gender and the authorized
        ''' representative's first and last names to the CreateChildOrWoman operation.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/CreateChildOrWoman", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub CreateChildOrWoman(ByVal wicStatus As String, ByVal stateWicid As String, ByVal dateofbirth As Date, ByVal gender As String, ByVal authrepfirstname As String, ByVal authreplastname As String)
            ' The result array is ignored because the operation returns nothing; Invoke still
            ' throws on a SOAP fault, which is the only sign of failure.
            Me.Invoke("CreateChildOrWoman", New Object() {wicStatus, stateWicid, dateofbirth, gender, authrepfirstname, authreplastname})
        End Sub
        
        ''' <summary>
        ''' Begin form; six operation arguments, then callback and state.
        ''' </summary>
        Public Function BeginCreateChildOrWoman(ByVal wicStatus As String, ByVal stateWicid As String, ByVal dateofbirth As Date, ByVal gender As String, ByVal authrepfirstname As String, ByVal authreplastname As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CreateChildOrWoman", New Object() {wicStatus, stateWicid, dateofbirth, gender, authrepfirstname, authreplastname}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns nothing, but must still be called to end the request and to surface any fault
        ''' raised by the server.
        ''' </summary>
        Public Sub EndCreateChildOrWoman(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        ''' <summary>
        ''' Forwards the six values with a Nothing user state.
        ''' </summary>
        Public Overloads Sub CreateChildOrWomanAsync(ByVal wicStatus As String, ByVal stateWicid As String, ByVal dateofbirth As Date, ByVal gender As String, ByVal authrepfirstname As String, ByVal authreplastname As String)
            Me.CreateChildOrWomanAsync(wicStatus, stateWicid, dateofbirth, gender, authrepfirstname, authreplastname, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based start; completion is reported only through the
        ''' CreateChildOrWomanOperationCompleted callback bound on first use.
        ''' </summary>
        Public Overloads Sub CreateChildOrWomanAsync(ByVal wicStatus As String, ByVal stateWicid As String, ByVal dateofbirth As Date, ByVal gender As String, ByVal authrepfirstname As String, ByVal authreplastname As String, ByVal userState As Object)
            If (Me.CreateChildOrWomanOperationCompleted Is Nothing) Then
                Me.CreateChildOrWomanOperationCompleted = AddressOf Me.OnCreateChildOrWomanOperationCompleted
            End If
            ' The six values must stay in this order, since several are strings and a swap would
            ' not be caught at compile time.
            Me.InvokeAsync("CreateChildOrWoman", New Object() {wicStatus, stateWicid, dateofbirth, gender, authrepfirstname, authreplastname}, Me.CreateChildOrWomanOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
