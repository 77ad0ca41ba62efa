' Client-side proxy calls to a SOAP participant service, covering EBT card and transaction
' history, outstanding checks, transaction-type lists, EBT account lookups and saves,
' certification and formula checks, and an external duplicate search. Every operation here uses
' one pattern built on the base SoapHttpClientProtocol. There is a blocking method that carries
' the SOAP attributes, a Begin/End pair for the IAsyncResult model, and Async overloads for the
' event-based model, which finish in a private handler that raises a Completed event. All three
' styles pass the same method-name string to the base class, so they share the action URI,
' namespaces and extension attribute declared on the blocking method. Each reply comes back as an
' object array whose first element is cast to the method's return type.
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
        
        ''' <summary>
        ''' Starts GetEBTCardHistory without blocking. InvokeAsync finds the SOAP metadata by the
        ''' name "GetEBTCardHistory", so the four values must sit in the array in that method's
        ''' parameter order, because wrapped style writes them as child elements in that order.
        ''' userState is handed back in the completion args, which lets a caller tell overlapping
        ''' calls apart or pass it to CancelAsync.
        ''' </summary>
        Public Overloads Sub GetEBTCardHistoryAsync(ByVal UserID As String, ByVal ComputerName As String, ByVal HouseHoldID As String, ByVal GetAlternateCards As Boolean, ByVal userState As Object)
            ' The completion delegate is created once, on first use, and kept in its field, so
            ' later calls reuse it instead of allocating a new delegate each time.
            If (Me.GetEBTCardHistoryOperationCompleted Is Nothing) Then
                Me.GetEBTCardHistoryOperationCompleted = AddressOf Me.OnGetEBTCardHistoryOperationCompleted
            End If
            ' InvokeAsync returns at once. When a reply, fault or cancellation arrives, the cached
            ' delegate receives an InvokeCompletedEventArgs that is posted through the
            ' synchronization context captured at this call, so a UI caller's handler runs on the
            ' caller's thread.
            Me.InvokeAsync("GetEBTCardHistory", New Object() {UserID, ComputerName, HouseHoldID, GetAlternateCards}, Me.GetEBTCardHistoryOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges the SendOrPostCallback to the public event. arg is typed Object because of that
        ''' delegate signature, and InvokeAsync always supplies an InvokeCompletedEventArgs, so the
        ''' cast below holds.
        ''' </summary>
        Private Sub OnGetEBTCardHistoryOperationCompleted(ByVal arg As Object)
            ' GetEBTCardHistoryCompletedEvent is the hidden backing field Visual Basic creates for
            ' the GetEBTCardHistoryCompleted event. It is Nothing while no handler is attached, so
            ' the typed args are built only when someone is listening.
            If (Not (Me.GetEBTCardHistoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied into the typed args with the
                ' proxy as sender. After a fault or cancellation the handler should check Error
                ' and Cancelled before it reads any result.
                RaiseEvent GetEBTCardHistoryCompleted(Me, New GetEBTCardHistoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Invoke, BeginInvoke and InvokeAsync all read the action URI, namespaces, literal use and
        ''' wrapped style declared here whenever they are given the name "GetEBTTransactionHistory".
        ''' Editing any of them changes the wire format for all three call styles at once, and
        ''' CompressionSoapExtension is attached to each of them in the same way.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetEBTTransactionHistory", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetEBTTransactionHistory(ByVal UserID As String, ByVal ComputerName As String, ByVal HouseHoldID As String, ByVal BeginDate As Date, ByVal EndDate As Date) As String
            ' The five arguments are boxed in declaration order. BeginDate and EndDate are Date
            ' values that the XML serializer writes as dateTime elements, and no check is made
            ' here that BeginDate comes before EndDate. Invoke blocks until the reply is read and
            ' throws on a SOAP fault or transport error.
            Dim results() As Object = Me.Invoke("GetEBTTransactionHistory", New Object() {UserID, ComputerName, HouseHoldID, BeginDate, EndDate})
            ' The method has no ByRef parameters, so the result array holds only the return value
            ' and index 0 is the string the service sent back.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same request and returns an IAsyncResult at once. callback fires when the
        ''' call finishes, and asyncState travels with the result. Pair each Begin call with
        ''' EndGetEBTTransactionHistory to collect the string or the error.
        ''' </summary>
        Public Function BeginGetEBTTransactionHistory(ByVal UserID As String, ByVal ComputerName As String, ByVal HouseHoldID As String, ByVal BeginDate As Date, ByVal EndDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetEBTTransactionHistory", New Object() {UserID, ComputerName, HouseHoldID, BeginDate, EndDate}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke waits if the call is still running and rethrows any failure from it, so
        ''' exceptions surface here rather than in the Begin method.
        ''' </summary>
        Public Function EndGetEBTTransactionHistory(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' For callers that have no need to tell concurrent calls apart. It forwards Nothing as
        ''' userState.
        ''' </summary>
        Public Overloads Sub GetEBTTransactionHistoryAsync(ByVal UserID As String, ByVal ComputerName As String, ByVal HouseHoldID As String, ByVal BeginDate As Date, ByVal EndDate As Date)
            Me.GetEBTTransactionHistoryAsync(UserID, ComputerName, HouseHoldID, BeginDate, EndDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses the same lazy-delegate and InvokeAsync steps as the card history call, with the two
        ''' Date values passed through unchanged in the same order as the blocking form.
        ''' </summary>
        Public Overloads Sub GetEBTTransactionHistoryAsync(ByVal UserID As String, ByVal ComputerName As String, ByVal HouseHoldID As String, ByVal BeginDate As Date, ByVal EndDate As Date, ByVal userState As Object)
            If (Me.GetEBTTransactionHistoryOperationCompleted Is Nothing) Then
                Me.GetEBTTransactionHistoryOperationCompleted = AddressOf Me.OnGetEBTTransactionHistoryOperationCompleted
            End If
            Me.InvokeAsync("GetEBTTransactionHistory", New Object() {UserID, ComputerName, HouseHoldID, BeginDate, EndDate}, Me.GetEBTTransactionHistoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetEBTTransactionHistoryOperationCompleted(ByVal arg As Object)
            ' Without this guard, a completion with no subscribers would still allocate args. With
            ' it, nothing happens and the reply is dropped.
            If (Not (Me.GetEBTTransactionHistoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetEBTTransactionHistoryCompleted(Me, New GetEBTTransactionHistoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This is the one operation in the file whose reply is not text. The return type Boolean
        ''' makes the serializer read the response element as a boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/HasOutstandingChecks", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function HasOutstandingChecks(ByVal StateWicID As String) As Boolean
            Dim results() As Object = Me.Invoke("HasOutstandingChecks", New Object() {StateWicID})
            ' results(0) holds a boxed Boolean, and CType unboxes it, so the blocking caller gets
            ' True or False directly.
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginHasOutstandingChecks(ByVal StateWicID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("HasOutstandingChecks", New Object() {StateWicID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Unboxes the same way after EndInvoke has waited for the call and rethrown any fault.
        ''' </summary>
        Public Function EndHasOutstandingChecks(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub HasOutstandingChecksAsync(ByVal StateWicID As String)
            Me.HasOutstandingChecksAsync(StateWicID, Nothing)
        End Sub
        
        ''' <summary>
        ''' The single StateWicID string is the only element of the request array, so the wrapped
        ''' request carries one child element.
        ''' </summary>
        Public Overloads Sub HasOutstandingChecksAsync(ByVal StateWicID As String, ByVal userState As Object)
            If (Me.HasOutstandingChecksOperationCompleted Is Nothing) Then
                Me.HasOutstandingChecksOperationCompleted = AddressOf Me.OnHasOutstandingChecksOperationCompleted
            End If
            ' Completion arrives through OnHasOutstandingChecksOperationCompleted, whose args wrap
            ' the boxed Boolean.
            Me.InvokeAsync("HasOutstandingChecks", New Object() {StateWicID}, Me.HasOutstandingChecksOperationCompleted, userState)
        End Sub
        
        Private Sub OnHasOutstandingChecksOperationCompleted(ByVal arg As Object)
            If (Not (Me.HasOutstandingChecksCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent HasOutstandingChecksCompleted(Me, New HasOutstandingChecksCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation takes no parameters, so the wrapped request element is sent empty.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetQUALATIATransactionTypes", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetQUALATIATransactionTypes() As String
            ' New Object(-1) {} is a zero-length array, because in Visual Basic the number gives
            ' the upper bound, and -1 means no elements. That matches the method's zero
            ' parameters.
            Dim results() As Object = Me.Invoke("GetQUALATIATransactionTypes", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetQUALATIATransactionTypes(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Passes the same empty argument array, so the asynchronous request body matches the
            ' blocking one.
            Return Me.BeginInvoke("GetQUALATIATransactionTypes", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetQUALATIATransactionTypes(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards Nothing as userState, and there are no other arguments to pass along.
        ''' </summary>
        Public Overloads Sub GetQUALATIATransactionTypesAsync()
            Me.GetQUALATIATransactionTypesAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetQUALATIATransactionTypesAsync(ByVal userState As Object)
            If (Me.GetQUALATIATransactionTypesOperationCompleted Is Nothing) Then
                Me.GetQUALATIATransactionTypesOperationCompleted = AddressOf Me.OnGetQUALATIATransactionTypesOperationCompleted
            End If
            ' Starts the parameterless call with the same empty array and the cached delegate.
            Me.InvokeAsync("GetQUALATIATransactionTypes", New Object(-1) {}, Me.GetQUALATIATransactionTypesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetQUALATIATransactionTypesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetQUALATIATransactionTypesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetQUALATIATransactionTypesCompleted(Me, New GetQUALATIATransactionTypesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the single EBAccountId string. The returned String is passed back without any
        ''' parsing, so any structure inside it is for the caller to read.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetActiveEBTCardAccount", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetActiveEBTCardAccount(ByVal EBAccountId As String) As String
            Dim results() As Object = Me.Invoke("GetActiveEBTCardAccount", New Object() {EBAccountId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetActiveEBTCardAccount(ByVal EBAccountId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetActiveEBTCardAccount", New Object() {EBAccountId}, callback, asyncState)
        End Function
        
        Public Function EndGetActiveEBTCardAccount(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards Nothing as userState to the overload below.
        ''' </summary>
        Public Overloads Sub GetActiveEBTCardAccountAsync(ByVal EBAccountId As String)
            Me.GetActiveEBTCardAccountAsync(EBAccountId, Nothing)
        End Sub
        
        Public Overloads Sub GetActiveEBTCardAccountAsync(ByVal EBAccountId As String, ByVal userState As Object)
            If (Me.GetActiveEBTCardAccountOperationCompleted Is Nothing) Then
                Me.GetActiveEBTCardAccountOperationCompleted = AddressOf Me.OnGetActiveEBTCardAccountOperationCompleted
            End If
            ' The account id becomes the only element of the request array.
            Me.InvokeAsync("GetActiveEBTCardAccount", New Object() {EBAccountId}, Me.GetActiveEBTCardAccountOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetActiveEBTCardAccountOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetActiveEBTCardAccountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetActiveEBTCardAccountCompleted(Me, New GetActiveEBTCardAccountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' EBTCardAccountXml is a String, so it is sent as element text. The serializer escapes any
        ''' markup inside it instead of embedding it, so "&lt;a/&gt;" travels as
        ''' "&amp;lt;a/&amp;gt;", and the service must read it back as text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveEBTCardAccount", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function SaveEBTCardAccount(ByVal EBTCardAccountXml As String) As String
            ' Whatever string the service returns for the save is handed back as is, and nothing
            ' here inspects it.
            Dim results() As Object = Me.Invoke("SaveEBTCardAccount", New Object() {EBTCardAccountXml})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveEBTCardAccount(ByVal EBTCardAccountXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveEBTCardAccount", New Object() {EBTCardAccountXml}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the same string as the blocking save, or rethrows the save's fault.
        ''' </summary>
        Public Function EndSaveEBTCardAccount(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveEBTCardAccountAsync(ByVal EBTCardAccountXml As String)
            Me.SaveEBTCardAccountAsync(EBTCardAccountXml, Nothing)
        End Sub
        
        ''' <summary>
        ''' The XML string goes out as the single request argument, escaped in the same way as in
        ''' the blocking form.
        ''' </summary>
        Public Overloads Sub SaveEBTCardAccountAsync(ByVal EBTCardAccountXml As String, ByVal userState As Object)
            If (Me.SaveEBTCardAccountOperationCompleted Is Nothing) Then
                Me.SaveEBTCardAccountOperationCompleted = AddressOf Me.OnSaveEBTCardAccountOperationCompleted
            End If
            Me.InvokeAsync("SaveEBTCardAccount", New Object() {EBTCardAccountXml}, Me.SaveEBTCardAccountOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveEBTCardAccountOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveEBTCardAccountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveEBTCardAccountCompleted(Me, New SaveEBTCardAccountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SaveEBAccount has its own action URI, distinct from SaveEBTCardAccount, so the two calls
        ''' reach different service methods even though both send one XML string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveEBAccount", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function SaveEBAccount(ByVal EBAccountXml As String) As String
            ' EBAccountXml is escaped as text, in the same way as the card-account save.
            Dim results() As Object = Me.Invoke("SaveEBAccount", New Object() {EBAccountXml})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveEBAccount(ByVal EBAccountXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveEBAccount", New Object() {EBAccountXml}, callback, asyncState)
        End Function
        
        Public Function EndSaveEBAccount(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveEBAccountAsync(ByVal EBAccountXml As String)
            Me.SaveEBAccountAsync(EBAccountXml, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the save asynchronously. The result string arrives in
        ''' SaveEBAccountCompletedEventArgs.
        ''' </summary>
        Public Overloads Sub SaveEBAccountAsync(ByVal EBAccountXml As String, ByVal userState As Object)
            If (Me.SaveEBAccountOperationCompleted Is Nothing) Then
                Me.SaveEBAccountOperationCompleted = AddressOf Me.OnSaveEBAccountOperationCompleted
            End If
            Me.InvokeAsync("SaveEBAccount", New Object() {EBAccountXml}, Me.SaveEBAccountOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveEBAccountOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveEBAccountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveEBAccountCompleted(Me, New SaveEBAccountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' HouseholdHasAnActiveCertification returns a String rather than a Boolean. The text is
        ''' returned without conversion, so callers make any comparison themselves.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/HouseholdHasAnActiveCertification", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function HouseholdHasAnActiveCertification(ByVal HouseholdId As String) As String
            Dim results() As Object = Me.Invoke("HouseholdHasAnActiveCertification", New Object() {HouseholdId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginHouseholdHasAnActiveCertification(ByVal HouseholdId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("HouseholdHasAnActiveCertification", New Object() {HouseholdId}, callback, asyncState)
        End Function
        
        Public Function EndHouseholdHasAnActiveCertification(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub HouseholdHasAnActiveCertificationAsync(ByVal HouseholdId As String)
            Me.HouseholdHasAnActiveCertificationAsync(HouseholdId, Nothing)
        End Sub
        
        ''' <summary>
        ''' HouseholdId is the only request argument, and its completion is raised through
        ''' HouseholdHasAnActiveCertificationCompleted.
        ''' </summary>
        Public Overloads Sub HouseholdHasAnActiveCertificationAsync(ByVal HouseholdId As String, ByVal userState As Object)
            If (Me.HouseholdHasAnActiveCertificationOperationCompleted Is Nothing) Then
                Me.HouseholdHasAnActiveCertificationOperationCompleted = AddressOf Me.OnHouseholdHasAnActiveCertificationOperationCompleted
            End If
            Me.InvokeAsync("HouseholdHasAnActiveCertification", New Object() {HouseholdId}, Me.HouseholdHasAnActiveCertificationOperationCompleted, userState)
        End Sub
        
        Private Sub OnHouseholdHasAnActiveCertificationOperationCompleted(ByVal arg As Object)
            If (Not (Me.HouseholdHasAnActiveCertificationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent HouseholdHasAnActiveCertificationCompleted(Me, New HouseholdHasAnActiveCertificationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action URI is split over two source lines with &amp; _. The pieces join at compile
        ''' time into one constant, which attribute arguments require, so the action sent is the
        ''' unbroken URI ending in IsMotherOfInfantReceivingMoreThanMaximumAmountOfFormula.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/IsMotherOfInfantReceivingMoreT"& _ 
            "hanMaximumAmountOfFormula", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function IsMotherOfInfantReceivingMoreThanMaximumAmountOfFormula(ByVal StateWicId As String, ByVal CertificationID As Integer) As String
            ' CertificationID is an Integer boxed into the array after StateWicId and serialized
            ' as an int element. That order must match the method's parameter order.
            Dim results() As Object = Me.Invoke("IsMotherOfInfantReceivingMoreThanMaximumAmountOfFormula", New Object() {StateWicId, CertificationID})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginIsMotherOfInfantReceivingMoreThanMaximumAmountOfFormula(ByVal StateWicId As String, ByVal CertificationID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("IsMotherOfInfantReceivingMoreThanMaximumAmountOfFormula", New Object() {StateWicId, CertificationID}, callback, asyncState)
        End Function
        
        Public Function EndIsMotherOfInfantReceivingMoreThanMaximumAmountOfFormula(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards both arguments and Nothing as userState.
        ''' </summary>
        Public Overloads Sub IsMotherOfInfantReceivingMoreThanMaximumAmountOfFormulaAsync(ByVal StateWicId As String, ByVal CertificationID As Integer)
            Me.IsMotherOfInfantReceivingMoreThanMaximumAmountOfFormulaAsync(StateWicId, CertificationID, Nothing)
        End Sub
        
        Public Overloads Sub IsMotherOfInfantReceivingMoreThanMaximumAmountOfFormulaAsync(ByVal StateWicId As String, ByVal CertificationID As Integer, ByVal userState As Object)
            If (Me.IsMotherOfInfantReceivingMoreThanMaximumAmountOfFormulaOperationCompleted Is Nothing) Then
                Me.IsMotherOfInfantReceivingMoreThanMaximumAmountOfFormulaOperationCompleted = AddressOf Me.OnIsMotherOfInfantReceivingMoreThanMaximumAmountOfFormulaOperationCompleted
            End If
            ' Sends the same two-element array as the blocking form, with the cached completion
            ' delegate.
            Me.InvokeAsync("IsMotherOfInfantReceivingMoreThanMaximumAmountOfFormula", New Object() {StateWicId, CertificationID}, Me.IsMotherOfInfantReceivingMoreThanMaximumAmountOfFormulaOperationCompleted, userState)
        End Sub
        
        Private Sub OnIsMotherOfInfantReceivingMoreThanMaximumAmountOfFormulaOperationCompleted(ByVal arg As Object)
            If (Not (Me.IsMotherOfInfantReceivingMoreThanMaximumAmountOfFormulaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent IsMotherOfInfantReceivingMoreThanMaximumAmountOfFormulaCompleted(Me, New IsMotherOfInfantReceivingMoreThanMaximumAmountOfFormulaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This URI is split and joined at compile time in the same way, giving one action ending
        ''' in SearchForDuplicatesInExternalSystem.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SearchForDuplicatesInExternalSy"& _ 
            "stem", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function SearchForDuplicatesInExternalSystem(ByVal FirstName As String, ByVal LastName As String, ByVal DOB As Date) As String
            ' DOB is a Date and carries a time of day as well. The serializer writes it as
            ' dateTime, so a time part is sent along with the date, after FirstName and LastName
            ' in that order.
            Dim results() As Object = Me.Invoke("SearchForDuplicatesInExternalSystem", New Object() {FirstName, LastName, DOB})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSearchForDuplicatesInExternalSystem(ByVal FirstName As String, ByVal LastName As String, ByVal DOB As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SearchForDuplicatesInExternalSystem", New Object() {FirstName, LastName, DOB}, callback, asyncState)
        End Function
        
        Public Function EndSearchForDuplicatesInExternalSystem(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards the three search values with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SearchForDuplicatesInExternalSystemAsync(ByVal FirstName As String, ByVal LastName As String, ByVal DOB As Date)
            Me.SearchForDuplicatesInExternalSystemAsync(FirstName, LastName, DOB, Nothing)
        End Sub
        
        Public Overloads Sub SearchForDuplicatesInExternalSystemAsync(ByVal FirstName As String, ByVal LastName As String, ByVal DOB As Date, ByVal userState As Object)
            If (Me.SearchForDuplicatesInExternalSystemOperationCompleted Is Nothing) Then
                Me.SearchForDuplicatesInExternalSystemOperationCompleted = AddressOf Me.OnSearchForDuplicatesInExternalSystemOperationCompleted
            End If
            ' Starts the search. The reply string reaches handlers of
            ' SearchForDuplicatesInExternalSystemCompleted on the caller's synchronization
            ' context.
            Me.InvokeAsync("SearchForDuplicatesInExternalSystem", New Object() {FirstName, LastName, DOB}, Me.SearchForDuplicatesInExternalSystemOperationCompleted, userState)
        End Sub
        
        Private Sub OnSearchForDuplicatesInExternalSystemOperationCompleted(ByVal arg As Object)
            If (Not (Me.SearchForDuplicatesInExternalSystemCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SearchForDuplicatesInExternalSystemCompleted(Me, New SearchForDuplicatesInExternalSystemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' This attribute list uses implicit line continuation after the comma and after the
        ''' closing bracket instead of a trailing underscore. Visual Basic reads it the same way as
        ''' the underscore form used above.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetMoreParticipantInfo", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),
         CompressionSoapExtension()>
        Public Function GetMoreParticipantInfo(ByVal ExternalId As String) As String
            ' ExternalId is the single request argument, and index 0 of the reply is the returned
            ' string.
            Dim results() As Object = Me.Invoke("GetMoreParticipantInfo", New Object() {ExternalId})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Starts GetMoreParticipantInfo with the IAsyncResult model. Finish it with
        ''' EndGetMoreParticipantInfo.
        ''' </summary>
        Public Function BeginGetMoreParticipantInfo(ByVal ExternalId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetMoreParticipantInfo", New Object() {ExternalId}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Waits for the call if needed, rethrows its fault, and otherwise returns the service's
        ''' string.
        ''' </summary>
        Public Function EndGetMoreParticipantInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Passes Nothing as userState, so this call cannot be told apart by state from another
        ''' GetMoreParticipantInfo call still in progress.
        ''' </summary>
        Public Overloads Sub GetMoreParticipantInfoAsync(ByVal ExternalId As String)
            Me.GetMoreParticipantInfoAsync(ExternalId, Nothing)
        End Sub

    End Class

End Namespace
