' Gives callers client-side access to the ParticipantServices SOAP operations that delete pending
' EBT records, read and save EBT card and account data, and query card history, transaction
' history, outstanding checks, transaction types and active certification. Each operation is
' offered in up to three calling styles, and every style goes through the SoapHttpClientProtocol
' base: a blocking method built on Invoke, a Begin/End pair built on BeginInvoke and EndInvoke,
' and an event-based Async method built on InvokeAsync. The event-based style keeps one delegate
' field per operation. That field is created on first use and routes each completion to a private
' handler, which raises the matching Completed event only when something is subscribed. Replies
' arrive as an object array whose first element is cast to the declared return type.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ParticipantServices
    
    Partial Public Class ParticipantServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Overloads Sub DeleteEbtPendingFoodInstrumentItemDetailsAsync(ByVal householdId As String, ByVal transactionTypeId As String)
            ' Passing Nothing as the user state means the completion cannot be told apart from
            ' other pending calls of the same operation, and the call cannot be cancelled by a
            ' state token.
            Me.DeleteEbtPendingFoodInstrumentItemDetailsAsync(householdId, transactionTypeId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteEbtPendingFoodInstrumentItemDetailsAsync(ByVal householdId As String, ByVal transactionTypeId As String, ByVal userState As Object)
            ' The delegate is built once and then reused for every later call on this instance.
            ' Repeated async calls therefore share one handler instead of allocating a new
            ' delegate each time.
            If (Me.DeleteEbtPendingFoodInstrumentItemDetailsOperationCompleted Is Nothing) Then
                Me.DeleteEbtPendingFoodInstrumentItemDetailsOperationCompleted = AddressOf Me.OnDeleteEbtPendingFoodInstrumentItemDetailsOperationCompleted
            End If
            ' The array order must match the server's wrapped parameter order: householdId first,
            ' then transactionTypeId. Swapping them sends each value under the other parameter's
            ' element name. A user state that is not Nothing must be unique among calls that are
            ' still pending on this proxy.
            Me.InvokeAsync("DeleteEbtPendingFoodInstrumentItemDetails", New Object() {householdId, transactionTypeId}, Me.DeleteEbtPendingFoodInstrumentItemDetailsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the InvokeCompletedEventArgs that the base class hands to the completion
        ''' delegate. It translates that object into the public event, so subscribers never see the
        ''' raw callback.
        ''' </summary>
        Private Sub OnDeleteEbtPendingFoodInstrumentItemDetailsOperationCompleted(ByVal arg As Object)
            ' With no subscriber the handler does nothing. A server fault or a cancellation on an
            ' unobserved call is silently dropped rather than thrown.
            If (Not (Me.DeleteEbtPendingFoodInstrumentItemDetailsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' This operation returns nothing, so the plain AsyncCompletedEventArgs is enough.
                ' It carries only the error, the cancelled flag and the caller's user state.
                RaiseEvent DeleteEbtPendingFoodInstrumentItemDetailsCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteEbtPendingHouseholds", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Sub DeleteEbtPendingHouseholds(ByVal householdId As String, ByVal errorCode As String)
            ' Invoke looks up the SOAP action and namespaces from the attributes on the method
            ' whose name is passed, so the string must stay equal to this method's name. The call
            ' blocks until the reply arrives, and a server fault surfaces here as an exception.
            Me.Invoke("DeleteEbtPendingHouseholds", New Object() {householdId, errorCode})
        End Sub
        
        '''<remarks/>
        Public Function BeginDeleteEbtPendingHouseholds(ByVal householdId As String, ByVal errorCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The returned IAsyncResult must later be handed to EndDeleteEbtPendingHouseholds.
            ' Until then, any fault from the call stays unobserved.
            Return Me.BeginInvoke("DeleteEbtPendingHouseholds", New Object() {householdId, errorCode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndDeleteEbtPendingHouseholds(ByVal asyncResult As System.IAsyncResult)
            ' Completes the call started by BeginDeleteEbtPendingHouseholds and rethrows any
            ' fault. The results array is discarded because the operation returns nothing.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteEbtPendingHouseholdsAsync(ByVal householdId As String, ByVal errorCode As String)
            ' Same as the three-argument overload, with a Nothing user state.
            Me.DeleteEbtPendingHouseholdsAsync(householdId, errorCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteEbtPendingHouseholdsAsync(ByVal householdId As String, ByVal errorCode As String, ByVal userState As Object)
            ' The delegate is created lazily, exactly as for the other operations. Clearing the
            ' field is not needed between calls.
            If (Me.DeleteEbtPendingHouseholdsOperationCompleted Is Nothing) Then
                Me.DeleteEbtPendingHouseholdsOperationCompleted = AddressOf Me.OnDeleteEbtPendingHouseholdsOperationCompleted
            End If
            ' householdId and errorCode travel in this order and map to the wrapped request
            ' elements of the same names.
            Me.InvokeAsync("DeleteEbtPendingHouseholds", New Object() {householdId, errorCode}, Me.DeleteEbtPendingHouseholdsOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteEbtPendingHouseholdsOperationCompleted(ByVal arg As Object)
            ' Skips work when the DeleteEbtPendingHouseholdsCompleted event has no handlers
            ' attached.
            If (Not (Me.DeleteEbtPendingHouseholdsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' As with the other void operation, no result object exists, so only the error,
                ' cancellation and user state are forwarded.
                RaiseEvent DeleteEbtPendingHouseholdsCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute()>  _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetEBTCardAccount", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetEBTCardAccount(ByVal EBAccountId As String, ByVal EBTCardPanNbr As String) As String
            ' With the wrapped parameter style, the reply's return value is the first element of
            ' the results array. Any out values would follow it, but this operation declares none.
            Dim results() As Object = Me.Invoke("GetEBTCardAccount", New Object() {EBAccountId, EBTCardPanNbr})
            ' CType of a null element yields Nothing. A missing return element therefore reaches
            ' the caller as Nothing rather than an empty string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetEBTCardAccount(ByVal EBAccountId As String, ByVal EBTCardPanNbr As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Passes both identifiers in the same order as the blocking call. The callback and
            ' asyncState are handed to the base class unchanged.
            Return Me.BeginInvoke("GetEBTCardAccount", New Object() {EBAccountId, EBTCardPanNbr}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetEBTCardAccount(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks if the call has not finished yet. Server faults are rethrown here rather than
            ' in BeginGetEBTCardAccount.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetEBTCardAccountAsync(ByVal EBAccountId As String, ByVal EBTCardPanNbr As String)
            ' Same as the three-argument overload, with a Nothing user state.
            Me.GetEBTCardAccountAsync(EBAccountId, EBTCardPanNbr, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetEBTCardAccountAsync(ByVal EBAccountId As String, ByVal EBTCardPanNbr As String, ByVal userState As Object)
            If (Me.GetEBTCardAccountOperationCompleted Is Nothing) Then
                Me.GetEBTCardAccountOperationCompleted = AddressOf Me.OnGetEBTCardAccountOperationCompleted
            End If
            ' On completion, the base class calls OnGetEBTCardAccountOperationCompleted through
            ' the cached delegate.
            Me.InvokeAsync("GetEBTCardAccount", New Object() {EBAccountId, EBTCardPanNbr}, Me.GetEBTCardAccountOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetEBTCardAccountOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetEBTCardAccountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array goes into the typed event args, so handlers read the
                ' returned string there instead of through an End method.
                RaiseEvent GetEBTCardAccountCompleted(Me, New GetEBTCardAccountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute()>  _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetEBTCardHistory", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetEBTCardHistory(ByVal UserID As String, ByVal ComputerName As String, ByVal HouseHoldID As String, ByVal GetAlternateCards As Boolean, ByVal clinicId As String, ByVal agencyId As String) As String
            ' Six values are sent in this exact order. GetAlternateCards is sent as a Boolean, not
            ' a string, so it is serialized as a boolean element.
            Dim results() As Object = Me.Invoke("GetEBTCardHistory", New Object() {UserID, ComputerName, HouseHoldID, GetAlternateCards, clinicId, agencyId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetEBTCardHistory(ByVal UserID As String, ByVal ComputerName As String, ByVal HouseHoldID As String, ByVal GetAlternateCards As Boolean, ByVal clinicId As String, ByVal agencyId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The parameter array must stay identical in order to the blocking call. Both describe
            ' the same wrapped request.
            Return Me.BeginInvoke("GetEBTCardHistory", New Object() {UserID, ComputerName, HouseHoldID, GetAlternateCards, clinicId, agencyId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetEBTCardHistory(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the service's string reply. Its format is decided by the server and passes
            ' through unchanged.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetEBTCardHistoryAsync(ByVal UserID As String, ByVal ComputerName As String, ByVal HouseHoldID As String, ByVal GetAlternateCards As Boolean, ByVal clinicId As String, ByVal agencyId As String)
            ' Same as the seven-argument overload, with a Nothing user state.
            Me.GetEBTCardHistoryAsync(UserID, ComputerName, HouseHoldID, GetAlternateCards, clinicId, agencyId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetEBTCardHistoryAsync(ByVal UserID As String, ByVal ComputerName As String, ByVal HouseHoldID As String, ByVal GetAlternateCards As Boolean, ByVal clinicId As String, ByVal agencyId As String, ByVal userState As Object)
            If (Me.GetEBTCardHistoryOperationCompleted Is Nothing) Then
                Me.GetEBTCardHistoryOperationCompleted = AddressOf Me.OnGetEBTCardHistoryOperationCompleted
            End If
            ' All six request values are captured into a new array per call, so later changes to
            ' the caller's variables do not affect a pending request.
            Me.InvokeAsync("GetEBTCardHistory", New Object() {UserID, ComputerName, HouseHoldID, GetAlternateCards, clinicId, agencyId}, Me.GetEBTCardHistoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetEBTCardHistoryOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetEBTCardHistoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the raw results, error, cancellation flag and user state to
                ' GetEBTCardHistoryCompleted subscribers.
                RaiseEvent GetEBTCardHistoryCompleted(Me, New GetEBTCardHistoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetEBTTransactionHistory", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetEBTTransactionHistory(ByVal UserID As String, ByVal ComputerName As String, ByVal HouseHoldID As String, ByVal BeginDate As Date, ByVal EndDate As Date, ByVal clinicId As String, ByVal agencyId As String) As String
            ' BeginDate and EndDate are Date values and cannot be Nothing. An unset Date is sent
            ' as its default, midnight on 1 January of year 1, which the service receives as a
            ' real date.
            Dim results() As Object = Me.Invoke("GetEBTTransactionHistory", New Object() {UserID, ComputerName, HouseHoldID, BeginDate, EndDate, clinicId, agencyId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetEBTTransactionHistory(ByVal UserID As String, ByVal ComputerName As String, ByVal HouseHoldID As String, ByVal BeginDate As Date, ByVal EndDate As Date, ByVal clinicId As String, ByVal agencyId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Keeps the same seven-element order as the blocking call, with the callback and state
            ' appended only for the base class.
            Return Me.BeginInvoke("GetEBTTransactionHistory", New Object() {UserID, ComputerName, HouseHoldID, BeginDate, EndDate, clinicId, agencyId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetEBTTransactionHistory(ByVal asyncResult As System.IAsyncResult) As String
            ' Faults raised by the server during GetEBTTransactionHistory are rethrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetEBTTransactionHistoryAsync(ByVal UserID As String, ByVal ComputerName As String, ByVal HouseHoldID As String, ByVal BeginDate As Date, ByVal EndDate As Date, ByVal clinicId As String, ByVal agencyId As String)
            ' Same as the eight-argument overload, with a Nothing user state.
            Me.GetEBTTransactionHistoryAsync(UserID, ComputerName, HouseHoldID, BeginDate, EndDate, clinicId, agencyId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetEBTTransactionHistoryAsync(ByVal UserID As String, ByVal ComputerName As String, ByVal HouseHoldID As String, ByVal BeginDate As Date, ByVal EndDate As Date, ByVal clinicId As String, ByVal agencyId As String, ByVal userState As Object)
            If (Me.GetEBTTransactionHistoryOperationCompleted Is Nothing) Then
                Me.GetEBTTransactionHistoryOperationCompleted = AddressOf Me.OnGetEBTTransactionHistoryOperationCompleted
            End If
            ' Dates are boxed into the object array. The serializer writes them using the Date
            ' type taken from the method signature.
            Me.InvokeAsync("GetEBTTransactionHistory", New Object() {UserID, ComputerName, HouseHoldID, BeginDate, EndDate, clinicId, agencyId}, Me.GetEBTTransactionHistoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetEBTTransactionHistoryOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetEBTTransactionHistoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the results array to the typed event args. The returned string is read
                ' from there by subscribers.
                RaiseEvent GetEBTTransactionHistoryCompleted(Me, New GetEBTTransactionHistoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute()>  _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/HasOutstandingChecks", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function HasOutstandingChecks(ByVal StateWicID As String) As Boolean
            ' Only one value is sent: the StateWicID string.
            Dim results() As Object = Me.Invoke("HasOutstandingChecks", New Object() {StateWicID})
            ' Converting a null element to Boolean with CType gives False. An empty reply is
            ' therefore indistinguishable from a real False answer.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginHasOutstandingChecks(ByVal StateWicID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The IAsyncResult must be paired with EndHasOutstandingChecks to obtain the Boolean.
            Return Me.BeginInvoke("HasOutstandingChecks", New Object() {StateWicID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndHasOutstandingChecks(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Applies the same Nothing-to-False conversion as the blocking call.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub HasOutstandingChecksAsync(ByVal StateWicID As String)
            ' Same as the two-argument overload, with a Nothing user state.
            Me.HasOutstandingChecksAsync(StateWicID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub HasOutstandingChecksAsync(ByVal StateWicID As String, ByVal userState As Object)
            If (Me.HasOutstandingChecksOperationCompleted Is Nothing) Then
                Me.HasOutstandingChecksOperationCompleted = AddressOf Me.OnHasOutstandingChecksOperationCompleted
            End If
            ' The single-element array carries StateWicID. The completion goes to
            ' OnHasOutstandingChecksOperationCompleted.
            Me.InvokeAsync("HasOutstandingChecks", New Object() {StateWicID}, Me.HasOutstandingChecksOperationCompleted, userState)
        End Sub
        
        Private Sub OnHasOutstandingChecksOperationCompleted(ByVal arg As Object)
            If (Not (Me.HasOutstandingChecksCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers get the raw results. The Boolean is read from there rather than
                ' returned directly.
                RaiseEvent HasOutstandingChecksCompleted(Me, New HasOutstandingChecksCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetQUALATIATransactionTypes", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetQUALATIATransactionTypes() As String
            ' New Object(-1) {} has an upper bound of -1, so it is an empty array of length 0. The
            ' request element is sent with no child parameters.
            Dim results() As Object = Me.Invoke("GetQUALATIATransactionTypes", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetQUALATIATransactionTypes(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same empty argument array because the operation takes no inputs.
            Return Me.BeginInvoke("GetQUALATIATransactionTypes", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetQUALATIATransactionTypes(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The reply string is returned as the service produced it. A null element becomes
            ' Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetQUALATIATransactionTypesAsync()
            ' Same as the one-argument overload, with a Nothing user state.
            Me.GetQUALATIATransactionTypesAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetQUALATIATransactionTypesAsync(ByVal userState As Object)
            If (Me.GetQUALATIATransactionTypesOperationCompleted Is Nothing) Then
                Me.GetQUALATIATransactionTypesOperationCompleted = AddressOf Me.OnGetQUALATIATransactionTypesOperationCompleted
            End If
            ' Even with no inputs, a fresh empty array is passed on every call, as the base class
            ' expects an array rather than Nothing.
            Me.InvokeAsync("GetQUALATIATransactionTypes", New Object(-1) {}, Me.GetQUALATIATransactionTypesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetQUALATIATransactionTypesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetQUALATIATransactionTypesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GetQUALATIATransactionTypesCompleted with the results array only when a
                ' handler is attached.
                RaiseEvent GetQUALATIATransactionTypesCompleted(Me, New GetQUALATIATransactionTypesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute()>  _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetActiveEBTCardAccount", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetActiveEBTCardAccount(ByVal EBAccountId As String) As String
            ' The account identifier is the only request value. The reply is returned as a string.
            Dim results() As Object = Me.Invoke("GetActiveEBTCardAccount", New Object() {EBAccountId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetActiveEBTCardAccount(ByVal EBAccountId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Pair with EndGetActiveEBTCardAccount to read the reply and surface any fault.
            Return Me.BeginInvoke("GetActiveEBTCardAccount", New Object() {EBAccountId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetActiveEBTCardAccount(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetActiveEBTCardAccountAsync(ByVal EBAccountId As String)
            ' Same as the two-argument overload, with a Nothing user state.
            Me.GetActiveEBTCardAccountAsync(EBAccountId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetActiveEBTCardAccountAsync(ByVal EBAccountId As String, ByVal userState As Object)
            If (Me.GetActiveEBTCardAccountOperationCompleted Is Nothing) Then
                Me.GetActiveEBTCardAccountOperationCompleted = AddressOf Me.OnGetActiveEBTCardAccountOperationCompleted
            End If
            ' Completion is delivered through the cached delegate to
            ' OnGetActiveEBTCardAccountOperationCompleted.
            Me.InvokeAsync("GetActiveEBTCardAccount", New Object() {EBAccountId}, Me.GetActiveEBTCardAccountOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetActiveEBTCardAccountOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetActiveEBTCardAccountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the results, error, cancellation flag and user state in one typed event
                ' args object.
                RaiseEvent GetActiveEBTCardAccountCompleted(Me, New GetActiveEBTCardAccountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveEBTCardAccount", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function SaveEBTCardAccount(ByVal EBTCardAccountXml As String) As String
            ' The caller supplies the card account as one XML string. The proxy sends it unparsed,
            ' so well-formedness is checked only by the server.
            Dim results() As Object = Me.Invoke("SaveEBTCardAccount", New Object() {EBTCardAccountXml})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveEBTCardAccount(ByVal EBTCardAccountXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The XML string is passed through unchanged, as in the blocking call.
            Return Me.BeginInvoke("SaveEBTCardAccount", New Object() {EBTCardAccountXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveEBTCardAccount(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the server's string reply to the save, or rethrows the fault if the save
            ' failed.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveEBTCardAccountAsync(ByVal EBTCardAccountXml As String)
            ' Same as the two-argument overload, with a Nothing user state.
            Me.SaveEBTCardAccountAsync(EBTCardAccountXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveEBTCardAccountAsync(ByVal EBTCardAccountXml As String, ByVal userState As Object)
            If (Me.SaveEBTCardAccountOperationCompleted Is Nothing) Then
                Me.SaveEBTCardAccountOperationCompleted = AddressOf Me.OnSaveEBTCardAccountOperationCompleted
            End If
            ' A failed save does not throw here. Its error appears only in the Completed event
            ' args, and is lost if nobody subscribes.
            Me.InvokeAsync("SaveEBTCardAccount", New Object() {EBTCardAccountXml}, Me.SaveEBTCardAccountOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveEBTCardAccountOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveEBTCardAccountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers must check the Error property before reading the results, because a
                ' faulted call carries no usable reply.
                RaiseEvent SaveEBTCardAccountCompleted(Me, New SaveEBTCardAccountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute()>  _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveEBAccount", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveEBAccount(ByVal EBAccountXml As String) As String
            ' Sends the account as a single XML string, in the same way SaveEBTCardAccount sends
            ' the card account.
            Dim results() As Object = Me.Invoke("SaveEBAccount", New Object() {EBAccountXml})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveEBAccount(ByVal EBAccountXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Pair with EndSaveEBAccount so that a server-side failure of the save is observed.
            Return Me.BeginInvoke("SaveEBAccount", New Object() {EBAccountXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveEBAccount(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the service's reply string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveEBAccountAsync(ByVal EBAccountXml As String)
            ' Same as the two-argument overload, with a Nothing user state.
            Me.SaveEBAccountAsync(EBAccountXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveEBAccountAsync(ByVal EBAccountXml As String, ByVal userState As Object)
            If (Me.SaveEBAccountOperationCompleted Is Nothing) Then
                Me.SaveEBAccountOperationCompleted = AddressOf Me.OnSaveEBAccountOperationCompleted
            End If
            ' The XML string is the only request value. Completion goes to
            ' OnSaveEBAccountOperationCompleted.
            Me.InvokeAsync("SaveEBAccount", New Object() {EBAccountXml}, Me.SaveEBAccountOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveEBAccountOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveEBAccountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises SaveEBAccountCompleted with the results array and any error from the
                ' save.
                RaiseEvent SaveEBAccountCompleted(Me, New SaveEBAccountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/HouseholdHasAnActiveCertification",  _
            RequestNamespace:="http://localhost/Wic.Services/ParticipantServices",  _
            ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices",  _
            Use:=System.Web.Services.Description.SoapBindingUse.Literal,  _
            ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function HouseholdHasAnActiveCertification(ByVal HouseholdId As String) As String
            ' The declared return type is String, not Boolean. Callers receive whatever text the
            ' service places in its reply and must interpret it themselves.
            Dim results() As Object = Me.Invoke("HouseholdHasAnActiveCertification", New Object() {HouseholdId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginHouseholdHasAnActiveCertification(ByVal HouseholdId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Pair with EndHouseholdHasAnActiveCertification to read the string reply.
            Return Me.BeginInvoke("HouseholdHasAnActiveCertification", New Object() {HouseholdId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndHouseholdHasAnActiveCertification(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Casts the first result element to String. A null element becomes Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub HouseholdHasAnActiveCertificationAsync(ByVal HouseholdId As String)
            ' Delegates to the two-argument overload with a Nothing user state, so the completion
            ' cannot be matched to a caller-supplied token.
            Me.HouseholdHasAnActiveCertificationAsync(HouseholdId, Nothing)
        End Sub
        
    End Class
    
End Namespace
