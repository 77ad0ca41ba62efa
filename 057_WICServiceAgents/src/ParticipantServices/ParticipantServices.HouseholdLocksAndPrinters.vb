' Client-side proxy methods that call remote SOAP operations for household locks, printer trays,
' signatures, program use and risk-factor checks, sending their arguments over HTTP and casting
' the single reply value back to a typed result. Each operation comes in three styles, and all of
' them pass through the base SoapHttpClientProtocol. The styles are a blocking call through
' Invoke, a Begin/End pair through BeginInvoke and EndInvoke, and an event-based Async call
' through InvokeAsync. The event-based style keeps one callback delegate field per operation,
' created on first use and then reused, which sends the completion to a private handler that
' raises the public Completed event. The operation name string given to the base methods must
' match the synchronous method that carries the SOAP attribute, because the base class looks up
' the message layout by that name.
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
        ''' Event-based start of the previous-cert risk-factor check: the result arrives later
        ''' through IsRiskFactorFromPreviousCertCompleted instead of as a return value, and
        ''' userState comes back unchanged in that event's arguments so overlapping calls can be
        ''' told apart.
        ''' </summary>
        Public Overloads Sub IsRiskFactorFromPreviousCertAsync(ByVal stateWicId As String, ByVal riskFactorId As String, ByVal userState As Object)
            ' The completion delegate is built only on the first call and then reused, so every
            ' later call shares the same route into
            ' OnIsRiskFactorFromPreviousCertOperationCompleted.
            If (Me.IsRiskFactorFromPreviousCertOperationCompleted Is Nothing) Then
                Me.IsRiskFactorFromPreviousCertOperationCompleted = AddressOf Me.OnIsRiskFactorFromPreviousCertOperationCompleted
            End If
            ' The arguments go in parameter order, stateWicId then riskFactorId; the base class
            ' pairs values with parameters by position, so swapping them would send each value
            ' under the wrong element.
            Me.InvokeAsync("IsRiskFactorFromPreviousCert", New Object() {stateWicId, riskFactorId}, Me.IsRiskFactorFromPreviousCertOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Runs when the InvokeAsync call finishes, on the context captured when the call started,
        ''' because the base class posts completion through an AsyncOperation; it turns the raw
        ''' completion data into the typed event arguments.
        ''' </summary>
        Private Sub OnIsRiskFactorFromPreviousCertOperationCompleted(ByVal arg As Object)
            ' IsRiskFactorFromPreviousCertCompletedEvent is the hidden backing field Visual Basic
            ' creates for the event; when no handler is attached, the arguments are never built
            ' and the completion is simply dropped.
            If (Not (Me.IsRiskFactorFromPreviousCertCompletedEvent) Is Nothing) Then
                ' The base class hands this callback an InvokeCompletedEventArgs, so the cast
                ' holds for completions that come through InvokeAsync.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded as received, so a failed
                ' or cancelled call still raises the event, with Error or Cancelled set in place
                ' of a usable result.
                RaiseEvent IsRiskFactorFromPreviousCertCompleted(Me, New IsRiskFactorFromPreviousCertCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The SOAP action is split into two string pieces joined with &amp;, and the joined value
        ''' is one unbroken URI sent as the SOAPAction header, which must match the service exactly;
        ''' Literal use with Wrapped style puts the parameters inside one request element named
        ''' after the operation in the request namespace.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/IsGestationalDiabetesColumnSetFr" & _
            "omPreviousCert", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtensionAttribute()> _
        Public Function IsGestationalDiabetesColumnSetFromPreviousCert(ByVal stateWicId As String) As Boolean
            ' Invoke blocks until the reply arrives and returns the reply values as an Object
            ' array; with the wrapped style and no ByRef parameters, index 0 holds the operation's
            ' return value.
            Dim results() As Object = Me.Invoke("IsGestationalDiabetesColumnSetFromPreviousCert", New Object() {stateWicId})
            ' With Option Strict Off, CType converts the Object at run time: a reply with no value
            ' (Nothing) becomes False, while a value of an unconvertible type throws
            ' InvalidCastException.
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Starts the same call without blocking; callback runs when the reply is in, and the
        ''' returned IAsyncResult must later be passed to
        ''' EndIsGestationalDiabetesColumnSetFromPreviousCert to get the Boolean.
        ''' </summary>
        Public Function BeginIsGestationalDiabetesColumnSetFromPreviousCert(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("IsGestationalDiabetesColumnSetFromPreviousCert", New Object() {stateWicId}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Waits if the call is still running, then reads slot 0; a SOAP fault or transport error
        ''' from the started call is thrown here, not in the Begin method.
        ''' </summary>
        Public Function EndIsGestationalDiabetesColumnSetFromPreviousCert(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Passes Nothing as userState to the full overload below, so the completion event carries
        ''' no caller token.
        ''' </summary>
        Public Overloads Sub IsGestationalDiabetesColumnSetFromPreviousCertAsync(ByVal stateWicId As String)
            Me.IsGestationalDiabetesColumnSetFromPreviousCertAsync(stateWicId, Nothing)
        End Sub

        ''' <summary>
        ''' The delegate field is filled once and reused; the Boolean reaches callers only through
        ''' IsGestationalDiabetesColumnSetFromPreviousCertCompleted.
        ''' </summary>
        Public Overloads Sub IsGestationalDiabetesColumnSetFromPreviousCertAsync(ByVal stateWicId As String, ByVal userState As Object)
            If (Me.IsGestationalDiabetesColumnSetFromPreviousCertOperationCompleted Is Nothing) Then
                Me.IsGestationalDiabetesColumnSetFromPreviousCertOperationCompleted = AddressOf Me.OnIsGestationalDiabetesColumnSetFromPreviousCertOperationCompleted
            End If
            ' Returns at once; the single stateWicId argument is serialized later on a worker, so
            ' changing the caller's variable after this line does not alter what was sent, because
            ' the string reference is already captured in the array.
            Me.InvokeAsync("IsGestationalDiabetesColumnSetFromPreviousCert", New Object() {stateWicId}, Me.IsGestationalDiabetesColumnSetFromPreviousCertOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Completion handler for the event-based call; it follows the same pattern as the other
        ''' handlers, building typed arguments only when a subscriber exists.
        ''' </summary>
        Private Sub OnIsGestationalDiabetesColumnSetFromPreviousCertOperationCompleted(ByVal arg As Object)
            If (Not (Me.IsGestationalDiabetesColumnSetFromPreviousCertCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event-argument type gets the raw Results array and reads the Boolean from
                ' it, so the slot-0 rule used by the blocking call applies here as well.
                RaiseEvent IsGestationalDiabetesColumnSetFromPreviousCertCompleted(Me, New IsGestationalDiabetesColumnSetFromPreviousCertCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Same action, namespace and wrapping rules as above, under the CheckForHouseholdLock
        ''' action URI; the compression attribute hooks a SOAP extension into this method's message
        ''' processing for all three call styles.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/CheckForHouseholdLock", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtensionAttribute()> _
        Public Function CheckForHouseholdLock(ByVal householdId As String, ByVal stateWicId As String, ByVal userId As String, ByVal machineId As String) As System.Data.DataSet
            ' Four strings in parameter order: for example, CheckForHouseholdLock("H1", "S1",
            ' "U1", "M1") sends householdId=H1, stateWicId=S1, userId=U1 and machineId=M1 as
            ' separate elements of one request.
            Dim results() As Object = Me.Invoke("CheckForHouseholdLock", New Object() {householdId, stateWicId, userId, machineId})
            ' The cast to DataSet is a reference cast: Nothing passes through as Nothing, and any
            ' other non-DataSet value throws InvalidCastException.
            Return CType(results(0), System.Data.DataSet)
        End Function

        ''' <summary>
        ''' The argument array must match the one in CheckForHouseholdLock exactly, because the base
        ''' class uses the same parameter metadata to serialize both.
        ''' </summary>
        Public Function BeginCheckForHouseholdLock(ByVal householdId As String, ByVal stateWicId As String, ByVal userId As String, ByVal machineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CheckForHouseholdLock", New Object() {householdId, stateWicId, userId, machineId}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Pairs with BeginCheckForHouseholdLock; give it the IAsyncResult that Begin returned, and
        ''' any service error surfaces here.
        ''' </summary>
        Public Function EndCheckForHouseholdLock(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), System.Data.DataSet)
        End Function

        ''' <summary>
        ''' Four-argument form that forwards Nothing as userState.
        ''' </summary>
        Public Overloads Sub CheckForHouseholdLockAsync(ByVal householdId As String, ByVal stateWicId As String, ByVal userId As String, ByVal machineId As String)
            Me.CheckForHouseholdLockAsync(householdId, stateWicId, userId, machineId, Nothing)
        End Sub

        ''' <summary>
        ''' Several lock checks can be in flight at once; each passes through the one shared
        ''' delegate, and the userState in the event arguments identifies which one finished.
        ''' </summary>
        Public Overloads Sub CheckForHouseholdLockAsync(ByVal householdId As String, ByVal stateWicId As String, ByVal userId As String, ByVal machineId As String, ByVal userState As Object)
            If (Me.CheckForHouseholdLockOperationCompleted Is Nothing) Then
                Me.CheckForHouseholdLockOperationCompleted = AddressOf Me.OnCheckForHouseholdLockOperationCompleted
            End If
            ' The four arguments are boxed into a fresh array on each call, so the request
            ' reflects the values at the moment of this line.
            Me.InvokeAsync("CheckForHouseholdLock", New Object() {householdId, stateWicId, userId, machineId}, Me.CheckForHouseholdLockOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Converts the completion for CheckForHouseholdLock into
        ''' CheckForHouseholdLockCompletedEventArgs, which holds the DataSet reply in Results.
        ''' </summary>
        Private Sub OnCheckForHouseholdLockOperationCompleted(ByVal arg As Object)
            If (Not (Me.CheckForHouseholdLockCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised on the captured context, so a handler started from a UI thread can touch
                ' controls without marshaling.
                RaiseEvent CheckForHouseholdLockCompleted(Me, New CheckForHouseholdLockCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Action and wrapping settings for UnlockHousehold; its reply element carries a Boolean
        ''' return value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/UnlockHousehold", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtensionAttribute()> _
        Public Function UnlockHousehold(ByVal householdId As String, ByVal benefitsIssued As Boolean) As Boolean
            ' benefitsIssued is boxed into the Object array and written as an XML boolean after
            ' householdId; passing True sends true as the second element.
            Dim results() As Object = Me.Invoke("UnlockHousehold", New Object() {householdId, benefitsIssued})
            ' A reply with no value converts to False, the same as an explicit false reply, so
            ' callers cannot tell the two apart from this return.
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Non-blocking form of UnlockHousehold; the Boolean is read later through
        ''' EndUnlockHousehold.
        ''' </summary>
        Public Function BeginUnlockHousehold(ByVal householdId As String, ByVal benefitsIssued As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("UnlockHousehold", New Object() {householdId, benefitsIssued}, callback, asyncState)
        End Function

        ''' <summary>
        ''' EndInvoke returns the same Object array shape as Invoke, so slot 0 again holds the
        ''' Boolean.
        ''' </summary>
        Public Function EndUnlockHousehold(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Forwards Nothing as userState to the three-argument overload.
        ''' </summary>
        Public Overloads Sub UnlockHouseholdAsync(ByVal householdId As String, ByVal benefitsIssued As Boolean)
            Me.UnlockHouseholdAsync(householdId, benefitsIssued, Nothing)
        End Sub

        ''' <summary>
        ''' Creates the completion delegate once and reuses it for every later UnlockHousehold call
        ''' on this proxy instance.
        ''' </summary>
        Public Overloads Sub UnlockHouseholdAsync(ByVal householdId As String, ByVal benefitsIssued As Boolean, ByVal userState As Object)
            If (Me.UnlockHouseholdOperationCompleted Is Nothing) Then
                Me.UnlockHouseholdOperationCompleted = AddressOf Me.OnUnlockHouseholdOperationCompleted
            End If
            Me.InvokeAsync("UnlockHousehold", New Object() {householdId, benefitsIssued}, Me.UnlockHouseholdOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Handler for UnlockHousehold completion; it raises UnlockHouseholdCompleted only when a
        ''' subscriber is attached.
        ''' </summary>
        Private Sub OnUnlockHouseholdOperationCompleted(ByVal arg As Object)
            If (Not (Me.UnlockHouseholdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UnlockHouseholdCompleted(Me, New UnlockHouseholdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Action and wrapping settings for GetLockedHouseholds, which returns a DataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetLockedHouseholds", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtensionAttribute()> _
        Public Function GetLockedHouseholds(ByVal agencyId As Object) As System.Data.DataSet
            ' Because agencyId is typed Object, the serializer writes it with an xsi:type taken
            ' from its run-time type, so an Integer 12 is sent typed as int while the String "12"
            ' is sent typed as string.
            Dim results() As Object = Me.Invoke("GetLockedHouseholds", New Object() {agencyId})
            ' Same reference cast as the other DataSet replies: Nothing stays Nothing.
            Return CType(results(0), System.Data.DataSet)
        End Function

        ''' <summary>
        ''' The Object-typed agencyId is serialized only when the request is written, using whatever
        ''' run-time type it holds at that point.
        ''' </summary>
        Public Function BeginGetLockedHouseholds(ByVal agencyId As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetLockedHouseholds", New Object() {agencyId}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Ends a GetLockedHouseholds call started by BeginGetLockedHouseholds and returns its
        ''' DataSet.
        ''' </summary>
        Public Function EndGetLockedHouseholds(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), System.Data.DataSet)
        End Function

        ''' <summary>
        ''' Forwards Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetLockedHouseholdsAsync(ByVal agencyId As Object)
            Me.GetLockedHouseholdsAsync(agencyId, Nothing)
        End Sub

        ''' <summary>
        ''' Lazily wires OnGetLockedHouseholdsOperationCompleted as the shared completion delegate.
        ''' </summary>
        Public Overloads Sub GetLockedHouseholdsAsync(ByVal agencyId As Object, ByVal userState As Object)
            If (Me.GetLockedHouseholdsOperationCompleted Is Nothing) Then
                Me.GetLockedHouseholdsOperationCompleted = AddressOf Me.OnGetLockedHouseholdsOperationCompleted
            End If
            Me.InvokeAsync("GetLockedHouseholds", New Object() {agencyId}, Me.GetLockedHouseholdsOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Wraps the completion in GetLockedHouseholdsCompletedEventArgs, passing Error and
        ''' Cancelled through unchanged.
        ''' </summary>
        Private Sub OnGetLockedHouseholdsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetLockedHouseholdsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetLockedHouseholdsCompleted(Me, New GetLockedHouseholdsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Action and wrapping settings for GetPrinterTrayHexValue, whose reply is text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetPrinterTrayHexValue", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtensionAttribute()> _
        Public Function GetPrinterTrayHexValue(ByVal printerName As String, ByVal stateUsed As String, ByVal trayCombo As Integer) As String
            ' trayCombo is boxed and sent as an XML int, so for trayCombo = 2 the third slot of
            ' the array holds the boxed 2, after printerName and stateUsed.
            Dim results() As Object = Me.Invoke("GetPrinterTrayHexValue", New Object() {printerName, stateUsed, trayCombo})
            ' A reply with no value gives Nothing, not an empty string, so callers should test for
            ' Nothing before using string members.
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Non-blocking form; the argument order in the array matches GetPrinterTrayHexValue.
        ''' </summary>
        Public Function BeginGetPrinterTrayHexValue(ByVal printerName As String, ByVal stateUsed As String, ByVal trayCombo As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPrinterTrayHexValue", New Object() {printerName, stateUsed, trayCombo}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns the String from slot 0 of the finished call.
        ''' </summary>
        Public Function EndGetPrinterTrayHexValue(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Forwards Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetPrinterTrayHexValueAsync(ByVal printerName As String, ByVal stateUsed As String, ByVal trayCombo As Integer)
            Me.GetPrinterTrayHexValueAsync(printerName, stateUsed, trayCombo, Nothing)
        End Sub

        ''' <summary>
        ''' The shared delegate is created on first use; the text result arrives through
        ''' GetPrinterTrayHexValueCompleted.
        ''' </summary>
        Public Overloads Sub GetPrinterTrayHexValueAsync(ByVal printerName As String, ByVal stateUsed As String, ByVal trayCombo As Integer, ByVal userState As Object)
            If (Me.GetPrinterTrayHexValueOperationCompleted Is Nothing) Then
                Me.GetPrinterTrayHexValueOperationCompleted = AddressOf Me.OnGetPrinterTrayHexValueOperationCompleted
            End If
            Me.InvokeAsync("GetPrinterTrayHexValue", New Object() {printerName, stateUsed, trayCombo}, Me.GetPrinterTrayHexValueOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Handler for GetPrinterTrayHexValue completion, following the same subscriber check as
        ''' the others.
        ''' </summary>
        Private Sub OnGetPrinterTrayHexValueOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPrinterTrayHexValueCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPrinterTrayHexValueCompleted(Me, New GetPrinterTrayHexValueCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Takes the same three inputs as GetPrinterTrayHexValue but has its own operation name and
        ''' SOAP action, so the service answers through a separate operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetPrinterTrayRAWKIND", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtensionAttribute()> _
        Public Function GetPrinterTrayRAWKIND(ByVal printerName As String, ByVal stateUsed As String, ByVal trayCombo As Integer) As String
            ' Printer name, state and tray number go in that order; trayCombo is boxed as an int.
            Dim results() As Object = Me.Invoke("GetPrinterTrayRAWKIND", New Object() {printerName, stateUsed, trayCombo})
            ' CType to String returns Nothing for a missing value.
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Begin half of the RAWKIND pair; the reply is read with EndGetPrinterTrayRAWKIND.
        ''' </summary>
        Public Function BeginGetPrinterTrayRAWKIND(ByVal printerName As String, ByVal stateUsed As String, ByVal trayCombo As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPrinterTrayRAWKIND", New Object() {printerName, stateUsed, trayCombo}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns slot 0 as String after the call completes, rethrowing any fault.
        ''' </summary>
        Public Function EndGetPrinterTrayRAWKIND(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Forwards Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetPrinterTrayRAWKINDAsync(ByVal printerName As String, ByVal stateUsed As String, ByVal trayCombo As Integer)
            Me.GetPrinterTrayRAWKINDAsync(printerName, stateUsed, trayCombo, Nothing)
        End Sub

        ''' <summary>
        ''' Lazily creates the completion delegate for GetPrinterTrayRAWKIND and reuses it
        ''' afterward.
        ''' </summary>
        Public Overloads Sub GetPrinterTrayRAWKINDAsync(ByVal printerName As String, ByVal stateUsed As String, ByVal trayCombo As Integer, ByVal userState As Object)
            If (Me.GetPrinterTrayRAWKINDOperationCompleted Is Nothing) Then
                Me.GetPrinterTrayRAWKINDOperationCompleted = AddressOf Me.OnGetPrinterTrayRAWKINDOperationCompleted
            End If
            Me.InvokeAsync("GetPrinterTrayRAWKIND", New Object() {printerName, stateUsed, trayCombo}, Me.GetPrinterTrayRAWKINDOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Builds GetPrinterTrayRAWKINDCompletedEventArgs from the completion and raises the event
        ''' only when it has a subscriber.
        ''' </summary>
        Private Sub OnGetPrinterTrayRAWKINDOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPrinterTrayRAWKINDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPrinterTrayRAWKINDCompleted(Me, New GetPrinterTrayRAWKINDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Action and wrapping settings for GetPrintersForGivenState, which returns a DataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetPrintersForGivenState", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtensionAttribute()> _
        Public Function GetPrintersForGivenState(ByVal stateUsed As String) As System.Data.DataSet
            ' The single stateUsed string is the only request element.
            Dim results() As Object = Me.Invoke("GetPrintersForGivenState", New Object() {stateUsed})
            ' A reply with no value yields Nothing, and any other non-DataSet value throws.
            Return CType(results(0), System.Data.DataSet)
        End Function

        ''' <summary>
        ''' Starts the printer list call without blocking.
        ''' </summary>
        Public Function BeginGetPrintersForGivenState(ByVal stateUsed As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPrintersForGivenState", New Object() {stateUsed}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Ends the printer list call and returns its DataSet.
        ''' </summary>
        Public Function EndGetPrintersForGivenState(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), System.Data.DataSet)
        End Function

        ''' <summary>
        ''' Forwards Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetPrintersForGivenStateAsync(ByVal stateUsed As String)
            Me.GetPrintersForGivenStateAsync(stateUsed, Nothing)
        End Sub

        ''' <summary>
        ''' Shares one completion delegate across all GetPrintersForGivenState calls on this
        ''' instance.
        ''' </summary>
        Public Overloads Sub GetPrintersForGivenStateAsync(ByVal stateUsed As String, ByVal userState As Object)
            If (Me.GetPrintersForGivenStateOperationCompleted Is Nothing) Then
                Me.GetPrintersForGivenStateOperationCompleted = AddressOf Me.OnGetPrintersForGivenStateOperationCompleted
            End If
            Me.InvokeAsync("GetPrintersForGivenState", New Object() {stateUsed}, Me.GetPrintersForGivenStateOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Converts the completion into GetPrintersForGivenStateCompletedEventArgs when a
        ''' subscriber exists.
        ''' </summary>
        Private Sub OnGetPrintersForGivenStateOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPrintersForGivenStateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPrintersForGivenStateCompleted(Me, New GetPrintersForGivenStateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The parameters householdid and userid are all lower case; in wrapped literal style,
        ''' parameter names become the XML element names, so their spelling and case must match what
        ''' the service expects.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetSignature", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtensionAttribute()> _
        Public Function GetSignature(ByVal householdid As String, ByVal userid As String) As String
            ' The two strings are sent in the order householdid, userid.
            Dim results() As Object = Me.Invoke("GetSignature", New Object() {householdid, userid})
            ' The reply is read as text, and a reply with no value gives Nothing.
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Non-blocking form; the lower-case parameter names still set the element names.
        ''' </summary>
        Public Function BeginGetSignature(ByVal householdid As String, ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSignature", New Object() {householdid, userid}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns the String from slot 0 of the finished call.
        ''' </summary>
        Public Function EndGetSignature(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Forwards Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetSignatureAsync(ByVal householdid As String, ByVal userid As String)
            Me.GetSignatureAsync(householdid, userid, Nothing)
        End Sub

        ''' <summary>
        ''' Lazily wires OnGetSignatureOperationCompleted and starts the call.
        ''' </summary>
        Public Overloads Sub GetSignatureAsync(ByVal householdid As String, ByVal userid As String, ByVal userState As Object)
            If (Me.GetSignatureOperationCompleted Is Nothing) Then
                Me.GetSignatureOperationCompleted = AddressOf Me.OnGetSignatureOperationCompleted
            End If
            Me.InvokeAsync("GetSignature", New Object() {householdid, userid}, Me.GetSignatureOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises GetSignatureCompleted with the raw completion data when a handler is attached.
        ''' </summary>
        Private Sub OnGetSignatureOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSignatureCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSignatureCompleted(Me, New GetSignatureCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Action and wrapping settings for IsProgramInUse; despite the name, its reply is read as
        ''' a String, not a Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/IsProgramInUse", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtensionAttribute()> _
        Public Function IsProgramInUse(ByVal programId As Integer, ByVal organizationId As Integer, ByVal programLevel As String) As String
            ' programId and organizationId are boxed Integers sent as XML ints, and programLevel
            ' is sent as text; for example, (5, 10, "State") fills slots 0, 1 and 2 in that order.
            Dim results() As Object = Me.Invoke("IsProgramInUse", New Object() {programId, organizationId, programLevel})
            ' Callers receive the service's text as is and must interpret it themselves; a reply
            ' with no value gives Nothing.
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Non-blocking form with the same three-slot argument array.
        ''' </summary>
        Public Function BeginIsProgramInUse(ByVal programId As Integer, ByVal organizationId As Integer, ByVal programLevel As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("IsProgramInUse", New Object() {programId, organizationId, programLevel}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns slot 0 as String once the call ends.
        ''' </summary>
        Public Function EndIsProgramInUse(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Forwards Nothing as userState.
        ''' </summary>
        Public Overloads Sub IsProgramInUseAsync(ByVal programId As Integer, ByVal organizationId As Integer, ByVal programLevel As String)
            Me.IsProgramInUseAsync(programId, organizationId, programLevel, Nothing)
        End Sub

        ''' <summary>
        ''' Creates the IsProgramInUse completion delegate on the first call only.
        ''' </summary>
        Public Overloads Sub IsProgramInUseAsync(ByVal programId As Integer, ByVal organizationId As Integer, ByVal programLevel As String, ByVal userState As Object)
            If (Me.IsProgramInUseOperationCompleted Is Nothing) Then
                Me.IsProgramInUseOperationCompleted = AddressOf Me.OnIsProgramInUseOperationCompleted
            End If
            Me.InvokeAsync("IsProgramInUse", New Object() {programId, organizationId, programLevel}, Me.IsProgramInUseOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Builds IsProgramInUseCompletedEventArgs from the completion for any attached handler.
        ''' </summary>
        Private Sub OnIsProgramInUseOperationCompleted(ByVal arg As Object)
            If (Not (Me.IsProgramInUseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent IsProgramInUseCompleted(Me, New IsProgramInUseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Action and wrapping settings for HasChangeInRiskfactors; the lower-case statewicid sets
        ''' the request element name, and the reply is text rather than a Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/HasChangeInRiskfactors", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtensionAttribute()> _
        Public Function HasChangeInRiskfactors(ByVal statewicid As String) As String
            ' One string argument, sent as the statewicid element.
            Dim results() As Object = Me.Invoke("HasChangeInRiskfactors", New Object() {statewicid})
            ' A reply with no value gives Nothing; any text is returned as is.
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Non-blocking form; pass the returned IAsyncResult to EndHasChangeInRiskfactors.
        ''' </summary>
        Public Function BeginHasChangeInRiskfactors(ByVal statewicid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("HasChangeInRiskfactors", New Object() {statewicid}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns the String from slot 0 and rethrows any fault from the call.
        ''' </summary>
        Public Function EndHasChangeInRiskfactors(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Forwards Nothing as userState.
        ''' </summary>
        Public Overloads Sub HasChangeInRiskfactorsAsync(ByVal statewicid As String)
            Me.HasChangeInRiskfactorsAsync(statewicid, Nothing)
        End Sub

        Public Overloads Sub HasChangeInRiskfactorsAsync(ByVal statewicid As String, ByVal userState As Object)
            ' Assigns the completion delegate to OnHasChangeInRiskfactorsOperationCompleted on the
            ' first call, then reuses it.
            If (Me.HasChangeInRiskfactorsOperationCompleted Is Nothing) Then
                Me.HasChangeInRiskfactorsOperationCompleted = AddressOf Me.OnHasChangeInRiskfactorsOperationCompleted
            End If
            ' Returns at once; the completion is posted back to the context captured here.
            Me.InvokeAsync("HasChangeInRiskfactors", New Object() {statewicid}, Me.HasChangeInRiskfactorsOperationCompleted, userState)
        End Sub

    End Class

End Namespace
