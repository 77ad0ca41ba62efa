' A SOAP client proxy, built on SoapHttpClientProtocol, that calls remote operations on statement
' lines, their accounts, fund obligation variants and year lists. Each operation comes in three
' styles that reach the base class by operation name: a blocking call through Invoke, a Begin/End
' pair that must be finished on the same instance, and an event-based Async method. The Async
' method's completion handler turns the base class's InvokeCompletedEventArgs into a typed
' Completed event. Arguments travel as an Object array in parameter order, and each reply is read
' back as the first element of the result array. Per-operation delegate fields are created on
' first use and shared by later calls, and a Completed event reaches only handlers attached before
' the call finishes. Apart from one Boolean check and one operation with no result, the replies
' are single strings whose content the caller must interpret.
Option Strict Off
Option Explicit On

Imports WIC.LocalCache
Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Global.WIC.LocalCache.FinancialServices
    
    Partial Public Class FinancialServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Follows the same completion pattern as the other On...OperationCompleted handlers below:
        ''' it takes the untyped argument the base class hands back and re-raises it as this
        ''' operation's typed Completed event.
        ''' </summary>
        Private Sub OnSaveStatementLineOperationCompleted(ByVal arg As Object)
            ' The backing field is Nothing while no handler is attached. In that case the result,
            ' and any error, of the finished call is dropped without notice, so a handler must be
            ' attached before the Async call is made.
            If (Not (Me.SaveStatementLineCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands this callback an InvokeCompletedEventArgs, so the cast holds
                ' for any call this class starts.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' RaiseEvent itself does nothing when the backing field is Nothing, so the outer
                ' If only avoids the cast and the allocation of the event args when no one is
                ' listening; a handler removed between the test and this line is harmless.
                RaiseEvent SaveStatementLineCompleted(Me, New SaveStatementLineCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The first attribute argument is the SOAPAction header value. With the Wrapped style, the
        ''' three integers are sent as child elements named after the parameters inside one element
        ''' named after the method, so renaming a parameter here changes the request the service
        ''' receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Ralrivel.Services/FinancialServices/IsStatementLineInUse", RequestNamespace:="http://tempuri.org/Ralrivel.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Ralrivel.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function IsStatementLineInUse(ByVal statementId As Integer, ByVal statementPageNumber As Integer, ByVal statementRowId As Integer) As Boolean
            ' Invoke finds the SOAP settings by this method name on the class, so the string must
            ' stay equal to the name of the method that carries the attribute. Begin and
            ' InvokeAsync pass the same name and so rely on this method's attribute too; renaming
            ' this method alone breaks all three call styles.
            Dim results() As Object = Me.Invoke("IsStatementLineInUse", New Object() {statementId, statementPageNumber, statementRowId})
            ' With the wrapped, literal style the return value comes back as the first element.
            ' Under Option Strict Off, a Nothing here converts to False, so a missing value reads
            ' as "not in use".
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Returns at once with an IAsyncResult that must later go to EndIsStatementLineInUse. The
        ''' asyncState object is not sent to the service; it only comes back as that result's
        ''' AsyncState.
        ''' </summary>
        Public Function BeginIsStatementLineInUse(ByVal statementId As Integer, ByVal statementPageNumber As Integer, ByVal statementRowId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The callback runs on a worker thread, so it should not touch form controls directly.
            Return Me.BeginInvoke("IsStatementLineInUse", New Object() {statementId, statementPageNumber, statementRowId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The asyncResult must come from BeginIsStatementLineInUse on this same instance. A fault
        ''' returned by the service is thrown here rather than in Begin.
        ''' </summary>
        Public Function EndIsStatementLineInUse(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' EndInvoke waits if the call has not finished yet, so calling End straight after
            ' Begin blocks the calling thread until the reply arrives.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' CType on an Object under Option Strict Off converts at run time, so a reply element
            ' of an unexpected type fails here rather than at compile time.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as the state, so only one call made through this overload can be pending
        ''' at a time.
        ''' </summary>
        Public Overloads Sub IsStatementLineInUseAsync(ByVal statementId As Integer, ByVal statementPageNumber As Integer, ByVal statementRowId As Integer)
            ' All the work is in the four-argument overload; this one only fixes the userState.
            Me.IsStatementLineInUseAsync(statementId, statementPageNumber, statementRowId, Nothing)
        End Sub
        
        Public Overloads Sub IsStatementLineInUseAsync(ByVal statementId As Integer, ByVal statementPageNumber As Integer, ByVal statementRowId As Integer, ByVal userState As Object)
            ' One delegate is created on the first call and then reused by every later call. The
            ' field is only ever set to this one method, so the check just avoids creating a new
            ' delegate each time.
            If (Me.IsStatementLineInUseOperationCompleted Is Nothing) Then
                Me.IsStatementLineInUseOperationCompleted = AddressOf Me.OnIsStatementLineInUseOperationCompleted
            End If
            ' The userState identifies this pending call, and CancelAsync uses it to pick which
            ' call to cancel. Two calls pending at once with the same userState, including
            ' Nothing, are refused, so overlapping calls need distinct states.
            Me.InvokeAsync("IsStatementLineInUse", New Object() {statementId, statementPageNumber, statementRowId}, Me.IsStatementLineInUseOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per finished IsStatementLineInUse call, whether it succeeded, raised an error
        ''' or was cancelled.
        ''' </summary>
        Private Sub OnIsStatementLineInUseOperationCompleted(ByVal arg As Object)
            ' Visual Basic names an event's backing field by adding Event to the event name;
            ' testing that field tells whether any handler is attached.
            If (Not (Me.IsStatementLineInUseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event is raised through the context captured when the call started. A call
                ' started on the Windows Forms UI thread therefore reports back on that thread.
                RaiseEvent IsStatementLineInUseCompleted(Me, New IsStatementLineInUseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike IsStatementLineInUse, which names a line by three integers, this operation takes
        ''' the whole line as one string, so the caller must build that string in the form the
        ''' service expects.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Ralrivel.Services/FinancialServices/DeleteStatementLine", RequestNamespace:="http://tempuri.org/Ralrivel.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Ralrivel.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function DeleteStatementLine(ByVal statementLine As String) As String
            ' When the service answers with a SOAP fault, Invoke throws a SoapException, and
            ' transport failures throw as well, so no result is read in either case.
            Dim results() As Object = Me.Invoke("DeleteStatementLine", New Object() {statementLine})
            ' A Nothing in the first element comes back as Nothing, not an empty string, so
            ' callers should test for both.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The SOAP call starts here and its reply is collected later by EndDeleteStatementLine on
        ''' this same instance.
        ''' </summary>
        Public Function BeginDeleteStatementLine(ByVal statementLine As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteStatementLine", New Object() {statementLine}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The string returned is the reply to the line sent through BeginDeleteStatementLine; as
        ''' in the blocking form, a missing reply gives Nothing.
        ''' </summary>
        Public Function EndDeleteStatementLine(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends Nothing as userState; the two-argument overload shows how that state is used.
        ''' </summary>
        Public Overloads Sub DeleteStatementLineAsync(ByVal statementLine As String)
            Me.DeleteStatementLineAsync(statementLine, Nothing)
        End Sub
        
        ''' <summary>
        ''' DeleteStatementLineCompleted fires on success, on failure and on cancel. Handlers should
        ''' check Error and Cancelled before reading the result.
        ''' </summary>
        Public Overloads Sub DeleteStatementLineAsync(ByVal statementLine As String, ByVal userState As Object)
            ' The completion delegate is created once and kept in the field, as in the other Async
            ' methods here.
            If (Me.DeleteStatementLineOperationCompleted Is Nothing) Then
                Me.DeleteStatementLineOperationCompleted = AddressOf Me.OnDeleteStatementLineOperationCompleted
            End If
            ' InvokeAsync returns at once. The reply reaches
            ' OnDeleteStatementLineOperationCompleted through the cached delegate, not through a
            ' return value.
            Me.InvokeAsync("DeleteStatementLine", New Object() {statementLine}, Me.DeleteStatementLineOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base-class completion data into DeleteStatementLineCompletedEventArgs for
        ''' handlers of DeleteStatementLineCompleted.
        ''' </summary>
        Private Sub OnDeleteStatementLineOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the finished call's reply and any error are dropped.
            If (Not (Me.DeleteStatementLineCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteStatementLineCompleted(Me, New DeleteStatementLineCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same three-integer key as IsStatementLineInUse but returns a single string
        ''' rather than a typed object, so any structure in the reply must be parsed by the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Ralrivel.Services/FinancialServices/GetStatementLineAccounts", RequestNamespace:="http://tempuri.org/Ralrivel.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Ralrivel.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetStatementLineAccounts(ByVal statementId As Integer, ByVal statementPageNumber As Integer, ByVal statementRowId As Integer) As String
            ' The three integers go out in the order statementId, statementPageNumber,
            ' statementRowId, matching the parameter order the attribute's Wrapped style expects.
            Dim results() As Object = Me.Invoke("GetStatementLineAccounts", New Object() {statementId, statementPageNumber, statementRowId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The Begin form of GetStatementLineAccounts; callback runs when the reply arrives, and
        ''' End must then be called with the IAsyncResult it receives.
        ''' </summary>
        Public Function BeginGetStatementLineAccounts(ByVal statementId As Integer, ByVal statementPageNumber As Integer, ByVal statementRowId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetStatementLineAccounts", New Object() {statementId, statementPageNumber, statementRowId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Throws here if the remote call failed, so a callback that calls this method should catch
        ''' the exception itself.
        ''' </summary>
        Public Function EndGetStatementLineAccounts(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends Nothing as userState, so this overload cannot have two calls pending at once.
        ''' </summary>
        Public Overloads Sub GetStatementLineAccountsAsync(ByVal statementId As Integer, ByVal statementPageNumber As Integer, ByVal statementRowId As Integer)
            Me.GetStatementLineAccountsAsync(statementId, statementPageNumber, statementRowId, Nothing)
        End Sub
        
        ''' <summary>
        ''' All call styles for this operation share the one action string in the attribute above.
        ''' Changing the operation name means changing the attribute and all four name strings
        ''' together.
        ''' </summary>
        Public Overloads Sub GetStatementLineAccountsAsync(ByVal statementId As Integer, ByVal statementPageNumber As Integer, ByVal statementRowId As Integer, ByVal userState As Object)
            ' Cached on first use; later calls reuse the same delegate.
            If (Me.GetStatementLineAccountsOperationCompleted Is Nothing) Then
                Me.GetStatementLineAccountsOperationCompleted = AddressOf Me.OnGetStatementLineAccountsOperationCompleted
            End If
            ' The userState passed here comes back unchanged in the Completed event args, so a
            ' caller can match each reply to its request.
            Me.InvokeAsync("GetStatementLineAccounts", New Object() {statementId, statementPageNumber, statementRowId}, Me.GetStatementLineAccountsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per finished GetStatementLineAccounts call and raises
        ''' GetStatementLineAccountsCompleted if a handler is attached.
        ''' </summary>
        Private Sub OnGetStatementLineAccountsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetStatementLineAccountsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetStatementLineAccountsCompleted(Me, New GetStatementLineAccountsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A separate operation from SaveStatementLineAccount below. The operation name and the
        ''' parameter name both reach the wire, since the parameter name becomes the request
        ''' element, so the two calls are not interchangeable.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Ralrivel.Services/FinancialServices/SaveStatementLineAccounts", RequestNamespace:="http://tempuri.org/Ralrivel.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Ralrivel.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveStatementLineAccounts(ByVal statementLineAccounts As String) As String
            ' The whole set of accounts travels as one string element named statementLineAccounts.
            Dim results() As Object = Me.Invoke("SaveStatementLineAccounts", New Object() {statementLineAccounts})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form of SaveStatementLineAccounts; nothing is sent back until
        ''' EndSaveStatementLineAccounts is called with the returned IAsyncResult.
        ''' </summary>
        Public Function BeginSaveStatementLineAccounts(ByVal statementLineAccounts As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveStatementLineAccounts", New Object() {statementLineAccounts}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the service's reply string, or throws the error the call ended with.
        ''' </summary>
        Public Function EndSaveStatementLineAccounts(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Uses Nothing as userState; overlapping calls need the two-argument overload with
        ''' distinct states.
        ''' </summary>
        Public Overloads Sub SaveStatementLineAccountsAsync(ByVal statementLineAccounts As String)
            Me.SaveStatementLineAccountsAsync(statementLineAccounts, Nothing)
        End Sub
        
        Public Overloads Sub SaveStatementLineAccountsAsync(ByVal statementLineAccounts As String, ByVal userState As Object)
            ' Lazy, one-time creation of the completion delegate for this operation.
            If (Me.SaveStatementLineAccountsOperationCompleted Is Nothing) Then
                Me.SaveStatementLineAccountsOperationCompleted = AddressOf Me.OnSaveStatementLineAccountsOperationCompleted
            End If
            ' Returns before the service replies; the outcome arrives only through
            ' SaveStatementLineAccountsCompleted.
            Me.InvokeAsync("SaveStatementLineAccounts", New Object() {statementLineAccounts}, Me.SaveStatementLineAccountsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per finished SaveStatementLineAccounts call and hands the base-class results
        ''' to the typed event args.
        ''' </summary>
        Private Sub OnSaveStatementLineAccountsOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveStatementLineAccountsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveStatementLineAccountsCompleted(Me, New SaveStatementLineAccountsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Singular form that sends one account string under the element name statementLineAccount.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Ralrivel.Services/FinancialServices/SaveStatementLineAccount", RequestNamespace:="http://tempuri.org/Ralrivel.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Ralrivel.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveStatementLineAccount(ByVal statementLineAccount As String) As String
            ' The blocking call waits for the reply on the calling thread, so on a UI thread the
            ' window stops responding until it returns.
            Dim results() As Object = Me.Invoke("SaveStatementLineAccount", New Object() {statementLineAccount})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form of SaveStatementLineAccount; finish it with EndSaveStatementLineAccount on
        ''' this same instance.
        ''' </summary>
        Public Function BeginSaveStatementLineAccount(ByVal statementLineAccount As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveStatementLineAccount", New Object() {statementLineAccount}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' An error from the service surfaces as an exception here, not in the callback given to
        ''' Begin.
        ''' </summary>
        Public Function EndSaveStatementLineAccount(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends Nothing as userState to the two-argument overload.
        ''' </summary>
        Public Overloads Sub SaveStatementLineAccountAsync(ByVal statementLineAccount As String)
            Me.SaveStatementLineAccountAsync(statementLineAccount, Nothing)
        End Sub
        
        Public Overloads Sub SaveStatementLineAccountAsync(ByVal statementLineAccount As String, ByVal userState As Object)
            ' The delegate field is set once and reused by every later
            ' SaveStatementLineAccountAsync call.
            If (Me.SaveStatementLineAccountOperationCompleted Is Nothing) Then
                Me.SaveStatementLineAccountOperationCompleted = AddressOf Me.OnSaveStatementLineAccountOperationCompleted
            End If
            ' Returns before the reply arrives; SaveStatementLineAccountCompleted reports success,
            ' error or cancel.
            Me.InvokeAsync("SaveStatementLineAccount", New Object() {statementLineAccount}, Me.SaveStatementLineAccountOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per finished SaveStatementLineAccount call.
        ''' </summary>
        Private Sub OnSaveStatementLineAccountOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveStatementLineAccountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveStatementLineAccountCompleted(Me, New SaveStatementLineAccountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' OneWay is not set in the attribute, so even though nothing is returned the call waits
        ''' for the service's empty response before finishing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Ralrivel.Services/FinancialServices/DeleteStatementLineAccount", RequestNamespace:="http://tempuri.org/Ralrivel.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Ralrivel.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Sub DeleteStatementLineAccount(ByVal statementLineAccount As String)
            ' The operation returns nothing, so Invoke's result array is ignored. A fault still
            ' surfaces here as an exception.
            Me.Invoke("DeleteStatementLineAccount", New Object() {statementLineAccount})
        End Sub
        
        ''' <summary>
        ''' Begin form of the delete; asyncState is only handed back through the IAsyncResult and
        ''' never sent.
        ''' </summary>
        Public Function BeginDeleteStatementLineAccount(ByVal statementLineAccount As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteStatementLineAccount", New Object() {statementLineAccount}, callback, asyncState)
        End Function
        
        Public Sub EndDeleteStatementLineAccount(ByVal asyncResult As System.IAsyncResult)
            ' Still required after Begin: it ends the call and throws any fault the service
            ' returned.
            Me.EndInvoke(asyncResult)
        End Sub
        
        ''' <summary>
        ''' Sends Nothing as userState to the two-argument overload.
        ''' </summary>
        Public Overloads Sub DeleteStatementLineAccountAsync(ByVal statementLineAccount As String)
            Me.DeleteStatementLineAccountAsync(statementLineAccount, Nothing)
        End Sub
        
        Public Overloads Sub DeleteStatementLineAccountAsync(ByVal statementLineAccount As String, ByVal userState As Object)
            ' The completion delegate is built on the first call and cached.
            If (Me.DeleteStatementLineAccountOperationCompleted Is Nothing) Then
                Me.DeleteStatementLineAccountOperationCompleted = AddressOf Me.OnDeleteStatementLineAccountOperationCompleted
            End If
            ' The base class reports completion through the cached delegate; with no return value,
            ' only Error and Cancelled carry the outcome.
            Me.InvokeAsync("DeleteStatementLineAccount", New Object() {statementLineAccount}, Me.DeleteStatementLineAccountOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per finished DeleteStatementLineAccount call.
        ''' </summary>
        Private Sub OnDeleteStatementLineAccountOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteStatementLineAccountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' No result is carried, so the plain AsyncCompletedEventArgs is enough. Callers
                ' learn of failure only through Error and Cancelled.
                RaiseEvent DeleteStatementLineAccountCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The fiscal year is sent as an integer element exactly as given; any range check, for
        ''' example on 0 or a negative year, happens only on the service side.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Ralrivel.Services/FinancialServices/GetFundObligationVariants", RequestNamespace:="http://tempuri.org/Ralrivel.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Ralrivel.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetFundObligationVariants(ByVal fiscalYear As Integer) As String
            ' One argument, so the request element holds a single fiscalYear child.
            Dim results() As Object = Me.Invoke("GetFundObligationVariants", New Object() {fiscalYear})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form of GetFundObligationVariants; the reply is read by
        ''' EndGetFundObligationVariants.
        ''' </summary>
        Public Function BeginGetFundObligationVariants(ByVal fiscalYear As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFundObligationVariants", New Object() {fiscalYear}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the reply string, or throws the error the remote call ended with.
        ''' </summary>
        Public Function EndGetFundObligationVariants(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends Nothing as userState to the two-argument overload.
        ''' </summary>
        Public Overloads Sub GetFundObligationVariantsAsync(ByVal fiscalYear As Integer)
            Me.GetFundObligationVariantsAsync(fiscalYear, Nothing)
        End Sub
        
        Public Overloads Sub GetFundObligationVariantsAsync(ByVal fiscalYear As Integer, ByVal userState As Object)
            ' One delegate is created and reused for all later calls.
            If (Me.GetFundObligationVariantsOperationCompleted Is Nothing) Then
                Me.GetFundObligationVariantsOperationCompleted = AddressOf Me.OnGetFundObligationVariantsOperationCompleted
            End If
            ' userState is handed back in GetFundObligationVariantsCompleted so the caller can
            ' tell which fiscal year a reply belongs to.
            Me.InvokeAsync("GetFundObligationVariants", New Object() {fiscalYear}, Me.GetFundObligationVariantsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per finished GetFundObligationVariants call.
        ''' </summary>
        Private Sub OnGetFundObligationVariantsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFundObligationVariantsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFundObligationVariantsCompleted(Me, New GetFundObligationVariantsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The two string pieces are joined at compile time. The joined SOAP action must match the
        ''' service's action for GetDistinctFundObligationVariantYears character for character, so a
        ''' stray space at the break would make every call to this operation fail.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Ralrivel.Services/FinancialServices/GetDistinctFundObligationVari"& _ 
            "antYears", RequestNamespace:="http://tempuri.org/Ralrivel.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Ralrivel.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetDistinctFundObligationVariantYears() As String
            ' A zero-length array; New Object(-1) declares an upper bound of -1, which means no
            ' elements. The operation takes no parameters, and passing Nothing instead of an empty
            ' array is not the same.
            Dim results() As Object = Me.Invoke("GetDistinctFundObligationVariantYears", New Object(-1) {})
            ' Even with no inputs the reply is wrapped, so the years still arrive as the first
            ' element of the result array.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form with no inputs; only the callback and the state object are passed along.
        ''' </summary>
        Public Function BeginGetDistinctFundObligationVariantYears(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetDistinctFundObligationVariantYears", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the years string from the finished call, or throws its error.
        ''' </summary>
        Public Function EndGetDistinctFundObligationVariantYears(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends Nothing as userState, so this overload allows one pending call at a time.
        ''' </summary>
        Public Overloads Sub GetDistinctFundObligationVariantYearsAsync()
            Me.GetDistinctFundObligationVariantYearsAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetDistinctFundObligationVariantYearsAsync(ByVal userState As Object)
            ' The completion delegate is built once and kept in the field.
            If (Me.GetDistinctFundObligationVariantYearsOperationCompleted Is Nothing) Then
                Me.GetDistinctFundObligationVariantYearsOperationCompleted = AddressOf Me.OnGetDistinctFundObligationVariantYearsOperationCompleted
            End If
            ' The empty array matches the operation's empty parameter list, as in the blocking
            ' form.
            Me.InvokeAsync("GetDistinctFundObligationVariantYears", New Object(-1) {}, Me.GetDistinctFundObligationVariantYearsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per finished GetDistinctFundObligationVariantYears call.
        ''' </summary>
        Private Sub OnGetDistinctFundObligationVariantYearsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDistinctFundObligationVariantYearsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDistinctFundObligationVariantYearsCompleted(Me, New GetDistinctFundObligationVariantYearsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Plural save, sending a single string under the element name fundObligationVariants; the
        ''' singular operation below uses a different name and element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Ralrivel.Services/FinancialServices/SaveFundObligationVariants", RequestNamespace:="http://tempuri.org/Ralrivel.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Ralrivel.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveFundObligationVariants(ByVal fundObligationVariants As String) As String
            ' The reply string comes back as the first element of the result array.
            Dim results() As Object = Me.Invoke("SaveFundObligationVariants", New Object() {fundObligationVariants})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form of SaveFundObligationVariants; finish it with EndSaveFundObligationVariants
        ''' on the same instance.
        ''' </summary>
        Public Function BeginSaveFundObligationVariants(ByVal fundObligationVariants As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveFundObligationVariants", New Object() {fundObligationVariants}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Throws here if the remote save failed.
        ''' </summary>
        Public Function EndSaveFundObligationVariants(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends Nothing as userState to the two-argument overload.
        ''' </summary>
        Public Overloads Sub SaveFundObligationVariantsAsync(ByVal fundObligationVariants As String)
            Me.SaveFundObligationVariantsAsync(fundObligationVariants, Nothing)
        End Sub
        
        Public Overloads Sub SaveFundObligationVariantsAsync(ByVal fundObligationVariants As String, ByVal userState As Object)
            ' Lazy, one-time creation of the completion delegate.
            If (Me.SaveFundObligationVariantsOperationCompleted Is Nothing) Then
                Me.SaveFundObligationVariantsOperationCompleted = AddressOf Me.OnSaveFundObligationVariantsOperationCompleted
            End If
            ' Returns at once; the outcome is reported only through
            ' SaveFundObligationVariantsCompleted.
            Me.InvokeAsync("SaveFundObligationVariants", New Object() {fundObligationVariants}, Me.SaveFundObligationVariantsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per finished SaveFundObligationVariants call.
        ''' </summary>
        Private Sub OnSaveFundObligationVariantsOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveFundObligationVariantsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveFundObligationVariantsCompleted(Me, New SaveFundObligationVariantsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Singular save of one variant string, sent under the element name fundObligationVariant.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Ralrivel.Services/FinancialServices/SaveFundObligationVariant", RequestNamespace:="http://tempuri.org/Ralrivel.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Ralrivel.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveFundObligationVariant(ByVal fundObligationVariant As String) As String
            ' Blocks the calling thread until the service replies or the call fails.
            Dim results() As Object = Me.Invoke("SaveFundObligationVariant", New Object() {fundObligationVariant})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form of SaveFundObligationVariant.
        ''' </summary>
        Public Function BeginSaveFundObligationVariant(ByVal fundObligationVariant As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveFundObligationVariant", New Object() {fundObligationVariant}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the reply string or throws the error the call ended with.
        ''' </summary>
        Public Function EndSaveFundObligationVariant(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends Nothing as userState to the two-argument overload.
        ''' </summary>
        Public Overloads Sub SaveFundObligationVariantAsync(ByVal fundObligationVariant As String)
            Me.SaveFundObligationVariantAsync(fundObligationVariant, Nothing)
        End Sub
        
        Public Overloads Sub SaveFundObligationVariantAsync(ByVal fundObligationVariant As String, ByVal userState As Object)
            ' The delegate is created on the first call and reused after that.
            If (Me.SaveFundObligationVariantOperationCompleted Is Nothing) Then
                Me.SaveFundObligationVariantOperationCompleted = AddressOf Me.OnSaveFundObligationVariantOperationCompleted
            End If
            ' Returns before the reply; SaveFundObligationVariantCompleted carries the result,
            ' error or cancel.
            Me.InvokeAsync("SaveFundObligationVariant", New Object() {fundObligationVariant}, Me.SaveFundObligationVariantOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per finished SaveFundObligationVariant call.
        ''' </summary>
        Private Sub OnSaveFundObligationVariantOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveFundObligationVariantCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveFundObligationVariantCompleted(Me, New SaveFundObligationVariantCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A separate operation from GetDistinctFundObligationVariantYears, with its own SOAP
        ''' action, so the two year lists are fetched by different requests.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Ralrivel.Services/FinancialServices/GetDistinctFinancialYears", RequestNamespace:="http://tempuri.org/Ralrivel.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Ralrivel.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetDistinctFinancialYears() As String
            ' Takes no parameters, like GetDistinctFundObligationVariantYears, and returns the
            ' years as a single string.
            Dim results() As Object = Me.Invoke("GetDistinctFinancialYears", New Object(-1) {})
            ' An empty or missing years element gives Nothing here.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form with no inputs.
        ''' </summary>
        Public Function BeginGetDistinctFinancialYears(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetDistinctFinancialYears", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the years string from the finished call, or throws its error.
        ''' </summary>
        Public Function EndGetDistinctFinancialYears(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as the state, so a second call through this overload while the first is
        ''' still pending is refused.
        ''' </summary>
        Public Overloads Sub GetDistinctFinancialYearsAsync()
            ' The two-argument overload receives Nothing and starts the call.
            Me.GetDistinctFinancialYearsAsync(Nothing)
        End Sub
        
    End Class
    
End Namespace
