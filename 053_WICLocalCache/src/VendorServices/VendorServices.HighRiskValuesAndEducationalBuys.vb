' Calls remote operations on a SOAP web service for vendor tip investigations, high-risk criteria
' and values, educational buys, monitor resources and followup activity, each returning its answer
' as a single string. Each operation is reached in up to three ways that share one operation name
' string: a blocking call through Invoke, a Begin/End pair built on BeginInvoke and EndInvoke, and
' an event-based form through InvokeAsync. The event form creates a completion delegate on first
' use, stores it on the instance and reuses it. When the call finishes, that delegate wraps the
' InvokeCompletedEventArgs in an operation-specific args object and raises the matching Completed
' event, but only if something is subscribed. Handlers must therefore be attached before the reply
' arrives, and each Begin call must be matched by an End call on the same IAsyncResult.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VendorServices
    
    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Function BeginGetTipVendorInvestigation(ByVal vendorID As String, ByVal fiscalYear As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the request and returns an IAsyncResult at once; the callback, if given, runs
            ' on a worker thread when the reply arrives. The operation name and the argument
            ' order, vendorID then fiscalYear, must match the service's GetTipVendorInvestigation
            ' signature, because the wrapped request body is built from them in that order.
            Return Me.BeginInvoke("GetTipVendorInvestigation", New Object() {vendorID, fiscalYear}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetTipVendorInvestigation(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the call started by BeginGetTipVendorInvestigation finishes, and
            ' rethrows any SOAP fault or transport error from it. results(0) is the operation's
            ' return value, so a Nothing reply comes back as Nothing.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetTipVendorInvestigationAsync(ByVal vendorID As String, ByVal fiscalYear As String)
            ' With Nothing as userState, the completed event cannot tell this call apart from
            ' another concurrent one, and CancelAsync has no state to target it by.
            Me.GetTipVendorInvestigationAsync(vendorID, fiscalYear, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetTipVendorInvestigationAsync(ByVal vendorID As String, ByVal fiscalYear As String, ByVal userState As Object)
            ' The completion delegate is made on first use and kept on the instance, so later
            ' calls of this operation reuse it and their completions route through
            ' OnGetTipVendorInvestigationOperationCompleted.
            If (Me.GetTipVendorInvestigationOperationCompleted Is Nothing) Then
                Me.GetTipVendorInvestigationOperationCompleted = AddressOf Me.OnGetTipVendorInvestigationOperationCompleted
            End If
            ' Returns at once. When the reply arrives, the stored delegate is run through the
            ' synchronization context captured here, which in a Windows Forms app is the UI
            ' thread. A non-null userState equal to that of another call still outstanding on this
            ' proxy makes InvokeAsync throw.
            Me.InvokeAsync("GetTipVendorInvestigation", New Object() {vendorID, fiscalYear}, Me.GetTipVendorInvestigationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Takes Object because it serves as a SendOrPostCallback; the cast below holds because
        ''' InvokeAsync is the only caller given this delegate, and it passes an
        ''' InvokeCompletedEventArgs.
        ''' </summary>
        Private Sub OnGetTipVendorInvestigationOperationCompleted(ByVal arg As Object)
            ' GetTipVendorInvestigationCompletedEvent is the hidden delegate field Visual Basic
            ' keeps for the event. With no handler attached, the result, error and cancel flag are
            ' dropped silently, so subscribe before the reply can arrive.
            If (Not (Me.GetTipVendorInvestigationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied unchanged, so a failed or
                ' cancelled call reaches handlers as data in the event args rather than as an
                ' exception thrown here.
                RaiseEvent GetTipVendorInvestigationCompleted(Me, New GetTipVendorInvestigationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetHighRiskFiscalYearCriteria", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetHighRiskFiscalYearCriteria(ByVal fiscalYear As String) As String
            ' Blocks the calling thread until the reply is read; a SOAP fault surfaces as a
            ' SoapException. The SOAP action, literal wrapped body and compression extension in
            ' the attributes above are looked up by this name string, so the Begin and Async forms
            ' that pass the same name are sent the same way.
            Dim results() As Object = Me.Invoke("GetHighRiskFiscalYearCriteria", New Object() {fiscalYear})
            ' With no out or ref parameters, the results array holds just the return value, so
            ' index 0 is the whole answer.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetHighRiskFiscalYearCriteria(ByVal fiscalYear As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of GetHighRiskFiscalYearCriteria; fiscalYear is the only element
            ' of the argument array, matching the single parameter of the synchronous method.
            Return Me.BeginInvoke("GetHighRiskFiscalYearCriteria", New Object() {fiscalYear}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetHighRiskFiscalYearCriteria(ByVal asyncResult As System.IAsyncResult) As String
            ' Must be called once with the IAsyncResult from BeginGetHighRiskFiscalYearCriteria;
            ' it waits if the call is still running and rethrows its error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetHighRiskFiscalYearCriteriaAsync(ByVal fiscalYear As String)
            ' Forwards with Nothing as userState, so the completion carries no caller state.
            Me.GetHighRiskFiscalYearCriteriaAsync(fiscalYear, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetHighRiskFiscalYearCriteriaAsync(ByVal fiscalYear As String, ByVal userState As Object)
            ' Lazy setup as in the other Async methods: one delegate per instance, shared by every
            ' later call of this operation.
            If (Me.GetHighRiskFiscalYearCriteriaOperationCompleted Is Nothing) Then
                Me.GetHighRiskFiscalYearCriteriaOperationCompleted = AddressOf Me.OnGetHighRiskFiscalYearCriteriaOperationCompleted
            End If
            ' The completion reaches OnGetHighRiskFiscalYearCriteriaOperationCompleted on the
            ' captured context; errors are not thrown from here but delivered in the event args.
            Me.InvokeAsync("GetHighRiskFiscalYearCriteria", New Object() {fiscalYear}, Me.GetHighRiskFiscalYearCriteriaOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetHighRiskFiscalYearCriteriaOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when GetHighRiskFiscalYearCriteriaCompleted has no
            ' subscriber, so in that case the reply is discarded.
            If (Not (Me.GetHighRiskFiscalYearCriteriaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the generic completion data in the operation's own args type before
                ' raising, with this proxy as sender.
                RaiseEvent GetHighRiskFiscalYearCriteriaCompleted(Me, New GetHighRiskFiscalYearCriteriaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetTipAnalysisCriteria", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetTipAnalysisCriteria(ByVal fiscalYear As String) As String
            ' The attribute order differs from the neighbouring methods, but attribute order has
            ' no effect, so this call gets the same SOAP action, literal wrapped body and
            ' compression extension. It blocks until the reply is read.
            Dim results() As Object = Me.Invoke("GetTipAnalysisCriteria", New Object() {fiscalYear})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetTipAnalysisCriteria(ByVal fiscalYear As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of GetTipAnalysisCriteria; the optional callback runs on a worker
            ' thread, so it cannot touch UI controls directly without marshalling.
            Return Me.BeginInvoke("GetTipAnalysisCriteria", New Object() {fiscalYear}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetTipAnalysisCriteria(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for and completes the call from BeginGetTipAnalysisCriteria, rethrowing any
            ' failure of the request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetTipAnalysisCriteriaAsync(ByVal fiscalYear As String)
            ' Convenience overload that supplies Nothing as userState.
            Me.GetTipAnalysisCriteriaAsync(fiscalYear, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetTipAnalysisCriteriaAsync(ByVal fiscalYear As String, ByVal userState As Object)
            If (Me.GetTipAnalysisCriteriaOperationCompleted Is Nothing) Then
                Me.GetTipAnalysisCriteriaOperationCompleted = AddressOf Me.OnGetTipAnalysisCriteriaOperationCompleted
            End If
            ' A handler attached to GetTipAnalysisCriteriaCompleted after this line but before the
            ' reply still receives it, because the event field is read only at completion.
            Me.InvokeAsync("GetTipAnalysisCriteria", New Object() {fiscalYear}, Me.GetTipAnalysisCriteriaOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTipAnalysisCriteriaOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTipAnalysisCriteriaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive this proxy as sender and read the reply, error or cancellation
                ' from GetTipAnalysisCriteriaCompletedEventArgs.
                RaiseEvent GetTipAnalysisCriteriaCompleted(Me, New GetTipAnalysisCriteriaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetSavedHighRiskValues", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetSavedHighRiskValues(ByVal fiscalYear As String) As String
            ' Blocks until the reply arrives; fiscalYear is sent as given, so any format check
            ' rests with the service.
            Dim results() As Object = Me.Invoke("GetSavedHighRiskValues", New Object() {fiscalYear})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetSavedHighRiskValues(ByVal fiscalYear As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without waiting. Pair it with EndGetSavedHighRiskValues on
            ' the returned IAsyncResult to get the string and any error.
            Return Me.BeginInvoke("GetSavedHighRiskValues", New Object() {fiscalYear}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetSavedHighRiskValues(ByVal asyncResult As System.IAsyncResult) As String
            ' results(0) is the returned string; a Nothing reply stays Nothing.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetSavedHighRiskValuesAsync(ByVal fiscalYear As String)
            ' Supplies Nothing as userState, so the completion carries no caller state.
            Me.GetSavedHighRiskValuesAsync(fiscalYear, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetSavedHighRiskValuesAsync(ByVal fiscalYear As String, ByVal userState As Object)
            If (Me.GetSavedHighRiskValuesOperationCompleted Is Nothing) Then
                Me.GetSavedHighRiskValuesOperationCompleted = AddressOf Me.OnGetSavedHighRiskValuesOperationCompleted
            End If
            ' Runs the request in the background; completion comes back through
            ' OnGetSavedHighRiskValuesOperationCompleted on the context captured at this call.
            Me.InvokeAsync("GetSavedHighRiskValues", New Object() {fiscalYear}, Me.GetSavedHighRiskValuesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSavedHighRiskValuesOperationCompleted(ByVal arg As Object)
            ' Raises the event only when at least one handler is attached to
            ' GetSavedHighRiskValuesCompleted.
            If (Not (Me.GetSavedHighRiskValuesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSavedHighRiskValuesCompleted(Me, New GetSavedHighRiskValuesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetHighRiskValues", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetHighRiskValues(ByVal startDate As Date, ByVal endDate As Date, ByVal tests As String) As String
            ' Date arguments go on the wire as xsd:dateTime values. Nothing here checks that
            ' startDate precedes endDate or what tests holds, so any such rule rests with the
            ' service. The array order startDate, endDate, tests must match the parameter order,
            ' since the wrapped body is built positionally from it.
            Dim results() As Object = Me.Invoke("GetHighRiskValues", New Object() {startDate, endDate, tests})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetHighRiskValues(ByVal startDate As Date, ByVal endDate As Date, ByVal tests As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form with the same three arguments in the same order as the synchronous
            ' call.
            Return Me.BeginInvoke("GetHighRiskValues", New Object() {startDate, endDate, tests}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetHighRiskValues(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the BeginGetHighRiskValues call and rethrows its failure; index 0 is the
            ' returned string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetHighRiskValuesAsync(ByVal startDate As Date, ByVal endDate As Date, ByVal tests As String)
            ' Supplies Nothing as userState.
            Me.GetHighRiskValuesAsync(startDate, endDate, tests, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetHighRiskValuesAsync(ByVal startDate As Date, ByVal endDate As Date, ByVal tests As String, ByVal userState As Object)
            If (Me.GetHighRiskValuesOperationCompleted Is Nothing) Then
                Me.GetHighRiskValuesOperationCompleted = AddressOf Me.OnGetHighRiskValuesOperationCompleted
            End If
            ' The three values are packed in the same order as for Invoke; the delegate set above
            ' receives the result.
            Me.InvokeAsync("GetHighRiskValues", New Object() {startDate, endDate, tests}, Me.GetHighRiskValuesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetHighRiskValuesOperationCompleted(ByVal arg As Object)
            ' With no handler on GetHighRiskValuesCompleted, the outcome, including any error, is
            ' lost silently.
            If (Not (Me.GetHighRiskValuesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetHighRiskValuesCompleted(Me, New GetHighRiskValuesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetHighRiskCriteriaVendorManualSets", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetHighRiskCriteriaVendorManualSets(ByVal sManualCrits As String) As String
            ' sManualCrits is sent as one opaque string, and any structure in it is read by the
            ' service, not here. Blocks until the reply is read.
            Dim results() As Object = Me.Invoke("GetHighRiskCriteriaVendorManualSets", New Object() {sManualCrits})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetHighRiskCriteriaVendorManualSets(ByVal sManualCrits As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the request without waiting; the callback, when given, runs on a worker
            ' thread.
            Return Me.BeginInvoke("GetHighRiskCriteriaVendorManualSets", New Object() {sManualCrits}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetHighRiskCriteriaVendorManualSets(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any failure of the call started by
            ' BeginGetHighRiskCriteriaVendorManualSets.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetHighRiskCriteriaVendorManualSetsAsync(ByVal sManualCrits As String)
            ' Supplies Nothing as userState.
            Me.GetHighRiskCriteriaVendorManualSetsAsync(sManualCrits, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetHighRiskCriteriaVendorManualSetsAsync(ByVal sManualCrits As String, ByVal userState As Object)
            If (Me.GetHighRiskCriteriaVendorManualSetsOperationCompleted Is Nothing) Then
                Me.GetHighRiskCriteriaVendorManualSetsOperationCompleted = AddressOf Me.OnGetHighRiskCriteriaVendorManualSetsOperationCompleted
            End If
            ' When userState is not Nothing, it must differ from the state of any other call still
            ' outstanding on this proxy.
            Me.InvokeAsync("GetHighRiskCriteriaVendorManualSets", New Object() {sManualCrits}, Me.GetHighRiskCriteriaVendorManualSetsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetHighRiskCriteriaVendorManualSetsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetHighRiskCriteriaVendorManualSetsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the completion data into
                ' GetHighRiskCriteriaVendorManualSetsCompletedEventArgs and raises the event with
                ' this proxy as sender.
                RaiseEvent GetHighRiskCriteriaVendorManualSetsCompleted(Me, New GetHighRiskCriteriaVendorManualSetsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetEducationalBuy", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetEducationalBuy(ByVal EducationalBuyId As Integer) As String
            ' The Integer id is boxed into the argument array and sent as an xsd:int. Whether the
            ' id exists is not checked here, so an unknown id's outcome depends on the service's
            ' reply or fault.
            Dim results() As Object = Me.Invoke("GetEducationalBuy", New Object() {EducationalBuyId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetEducationalBuy(ByVal EducationalBuyId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form taking the same id; the result is read with EndGetEducationalBuy.
            Return Me.BeginInvoke("GetEducationalBuy", New Object() {EducationalBuyId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetEducationalBuy(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the call and rethrows its error; index 0 is the returned string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetEducationalBuyAsync(ByVal EducationalBuyId As Integer)
            ' Supplies Nothing as userState.
            Me.GetEducationalBuyAsync(EducationalBuyId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetEducationalBuyAsync(ByVal EducationalBuyId As Integer, ByVal userState As Object)
            If (Me.GetEducationalBuyOperationCompleted Is Nothing) Then
                Me.GetEducationalBuyOperationCompleted = AddressOf Me.OnGetEducationalBuyOperationCompleted
            End If
            ' Posts the request with the shared delegate; the result arrives through
            ' GetEducationalBuyCompleted.
            Me.InvokeAsync("GetEducationalBuy", New Object() {EducationalBuyId}, Me.GetEducationalBuyOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetEducationalBuyOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetEducationalBuyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only when a handler is attached; the error and cancel flag travel inside
                ' the args.
                RaiseEvent GetEducationalBuyCompleted(Me, New GetEducationalBuyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveEducationalBuyFollowup", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveEducationalBuyFollowup(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal EducationalBuy As String) As String
            ' The four values must stay in the order startDate, parentId, isEvent, EducationalBuy
            ' to match the wrapped request. isEvent is sent as an xsd:boolean and EducationalBuy
            ' as one opaque string; the reply string is returned as the service gives it.
            Dim results() As Object = Me.Invoke("SaveEducationalBuyFollowup", New Object() {startDate, parentId, isEvent, EducationalBuy})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveEducationalBuyFollowup(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal EducationalBuy As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same four arguments in the same order as the synchronous call, sent without waiting.
            Return Me.BeginInvoke("SaveEducationalBuyFollowup", New Object() {startDate, parentId, isEvent, EducationalBuy}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveEducationalBuyFollowup(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the save started by BeginSaveEducationalBuyFollowup and rethrows any
            ' failure, so a failed save surfaces here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveEducationalBuyFollowupAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal EducationalBuy As String)
            ' Supplies Nothing as userState.
            Me.SaveEducationalBuyFollowupAsync(startDate, parentId, isEvent, EducationalBuy, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveEducationalBuyFollowupAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal EducationalBuy As String, ByVal userState As Object)
            If (Me.SaveEducationalBuyFollowupOperationCompleted Is Nothing) Then
                Me.SaveEducationalBuyFollowupOperationCompleted = AddressOf Me.OnSaveEducationalBuyFollowupOperationCompleted
            End If
            ' A failed save does not throw here; it is reported through the Error member of the
            ' completed event args.
            Me.InvokeAsync("SaveEducationalBuyFollowup", New Object() {startDate, parentId, isEvent, EducationalBuy}, Me.SaveEducationalBuyFollowupOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveEducationalBuyFollowupOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveEducationalBuyFollowupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises SaveEducationalBuyFollowupCompleted with the copied completion data; with
                ' no handler attached, the outcome of the save goes unseen.
                RaiseEvent SaveEducationalBuyFollowupCompleted(Me, New SaveEducationalBuyFollowupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveEducationalBuyEvent", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveEducationalBuyEvent(ByVal startDate As Date, ByVal description As String, ByVal EducationalBuy As String) As String
            ' Sends startDate, description and EducationalBuy in that order and blocks for the
            ' string reply; description is passed through unchanged.
            Dim results() As Object = Me.Invoke("SaveEducationalBuyEvent", New Object() {startDate, description, EducationalBuy})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveEducationalBuyEvent(ByVal startDate As Date, ByVal description As String, ByVal EducationalBuy As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form with the same argument order.
            Return Me.BeginInvoke("SaveEducationalBuyEvent", New Object() {startDate, description, EducationalBuy}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveEducationalBuyEvent(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any failure of the save; index 0 is the returned string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveEducationalBuyEventAsync(ByVal startDate As Date, ByVal description As String, ByVal EducationalBuy As String)
            ' Supplies Nothing as userState.
            Me.SaveEducationalBuyEventAsync(startDate, description, EducationalBuy, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveEducationalBuyEventAsync(ByVal startDate As Date, ByVal description As String, ByVal EducationalBuy As String, ByVal userState As Object)
            If (Me.SaveEducationalBuyEventOperationCompleted Is Nothing) Then
                Me.SaveEducationalBuyEventOperationCompleted = AddressOf Me.OnSaveEducationalBuyEventOperationCompleted
            End If
            ' The completion runs on the context captured here and is reported through
            ' SaveEducationalBuyEventCompleted.
            Me.InvokeAsync("SaveEducationalBuyEvent", New Object() {startDate, description, EducationalBuy}, Me.SaveEducationalBuyEventOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveEducationalBuyEventOperationCompleted(ByVal arg As Object)
            ' Checks for subscribers at completion, so handlers added after the call started still
            ' receive the result.
            If (Not (Me.SaveEducationalBuyEventCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveEducationalBuyEventCompleted(Me, New SaveEducationalBuyEventCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetMonitorResourcesByFeature", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMonitorResourcesByFeature(ByVal featureid As Integer) As String
            ' featureid is sent as an xsd:int; blocks until the string reply is read.
            Dim results() As Object = Me.Invoke("GetMonitorResourcesByFeature", New Object() {featureid})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMonitorResourcesByFeature(ByVal featureid As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form; the result is read with EndGetMonitorResourcesByFeature.
            Return Me.BeginInvoke("GetMonitorResourcesByFeature", New Object() {featureid}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMonitorResourcesByFeature(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the call and rethrows its error; index 0 is the returned string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMonitorResourcesByFeatureAsync(ByVal featureid As Integer)
            ' Supplies Nothing as userState.
            Me.GetMonitorResourcesByFeatureAsync(featureid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMonitorResourcesByFeatureAsync(ByVal featureid As Integer, ByVal userState As Object)
            If (Me.GetMonitorResourcesByFeatureOperationCompleted Is Nothing) Then
                Me.GetMonitorResourcesByFeatureOperationCompleted = AddressOf Me.OnGetMonitorResourcesByFeatureOperationCompleted
            End If
            ' Posts the request with the shared delegate; the result arrives through
            ' GetMonitorResourcesByFeatureCompleted.
            Me.InvokeAsync("GetMonitorResourcesByFeature", New Object() {featureid}, Me.GetMonitorResourcesByFeatureOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMonitorResourcesByFeatureOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMonitorResourcesByFeatureCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the completion data in GetMonitorResourcesByFeatureCompletedEventArgs with
                ' this proxy as sender.
                RaiseEvent GetMonitorResourcesByFeatureCompleted(Me, New GetMonitorResourcesByFeatureCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetClosingFollowupActivity", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetClosingFollowupActivity() As String
            ' New Object(-1) {} declares an upper bound of -1, so the array has zero elements.
            ' That is how an operation without parameters is invoked: the wrapped request carries
            ' only the operation element.
            Dim results() As Object = Me.Invoke("GetClosingFollowupActivity", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetClosingFollowupActivity(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same empty argument array as the synchronous call, since the operation
            ' takes no parameters.
            Return Me.BeginInvoke("GetClosingFollowupActivity", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetClosingFollowupActivity(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the call from BeginGetClosingFollowupActivity and rethrows any failure;
            ' index 0 is the returned string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetClosingFollowupActivityAsync()
            ' Forwards with Nothing as the only argument, which that overload takes as userState.
            Me.GetClosingFollowupActivityAsync(Nothing)
        End Sub
        
    End Class
    
End Namespace
