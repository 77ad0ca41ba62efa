' Calls the remote operations of a SOAP web service for accounting periods, funds and statements
' through the inherited SoapHttpClientProtocol, offering operations as a blocking call, a
' Begin/End pair and an event-based Async call. Only the blocking method carries the SOAP
' attributes; the other forms pass the same operation name string, and the base class uses that
' string to find the attributed method, so each name string must match its blocking method's name
' exactly. Event-based calls store one completion delegate per operation in an instance field,
' created on first use and then reused. Their completion handlers wrap the base class's
' InvokeCompletedEventArgs in operation-specific argument objects and raise the matching Completed
' event. Inputs and results are strings, except for the Integer ids taken by IsFundInUse,
' GetStatement and GetStatementLines, IsFundInUse's Boolean result, and DeleteFund, which returns
' nothing.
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
        
        ''' <summary>
        ''' Runs when the base class finishes an event-based LoadAgencyVoucherAudit call. arg is the
        ''' InvokeCompletedEventArgs that the base class built, holding the deserialized results,
        ''' any error, the cancelled flag and the caller's userState.
        ''' </summary>
        Private Sub OnLoadAgencyVoucherAuditOperationCompleted(ByVal arg As Object)
            ' LoadAgencyVoucherAuditCompletedEvent is the hidden delegate field VB creates behind
            ' the LoadAgencyVoucherAuditCompleted event. It is Nothing while no handler is
            ' attached, so the wrapper is built only when someone listens; a call finished with no
            ' subscriber is dropped silently, along with its result and any error.
            If (Not (Me.LoadAgencyVoucherAuditCompletedEvent) Is Nothing) Then
                ' The callback signature takes Object, so the cast is needed to reach Results,
                ' Error, Cancelled and UserState; an argument of any other type would make CType
                ' throw InvalidCastException.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results goes on as the raw object array, and how it is read is left to
                ' LoadAgencyVoucherAuditCompletedEventArgs. Error, Cancelled and UserState are
                ' copied so that a listener can tell success from failure and match this
                ' completion to the call that started it.
                RaiseEvent LoadAgencyVoucherAuditCompleted(Me, New LoadAgencyVoucherAuditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/GetAllAccountingPeriods", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetAllAccountingPeriods() As String
            ' Invoke serializes the argument array into a wrapped, literal SOAP body, sends it and
            ' blocks until the reply is deserialized. New Object(-1) {} is an array whose upper
            ' bound is -1, which means zero elements, because this operation sends no inputs. A
            ' SOAP fault or a transport failure comes out of this call as an exception, never as a
            ' return value.
            Dim results() As Object = Me.Invoke("GetAllAccountingPeriods", New Object(-1) {})
            ' The reply's single return value sits at index 0 of the results array. CType turns it
            ' from Object into String, and Nothing stays Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAllAccountingPeriods(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same operation without blocking and returns the IAsyncResult that must
            ' later be passed to EndGetAllAccountingPeriods. callback, if given, runs when the
            ' reply arrives, and asyncState travels with the IAsyncResult for the caller's own
            ' use.
            Return Me.BeginInvoke("GetAllAccountingPeriods", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAllAccountingPeriods(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the request is still running and rethrows any failure it hit, so
            ' errors from a Begin call show up here and not in BeginGetAllAccountingPeriods.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAllAccountingPeriodsAsync()
            ' Passes Nothing as userState to the overload below. Completions from several such
            ' calls therefore carry no state that tells them apart.
            Me.GetAllAccountingPeriodsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAllAccountingPeriodsAsync(ByVal userState As Object)
            ' The delegate is created only on the first event-based call and kept on the instance.
            ' Later calls reuse it instead of allocating a new one.
            If (Me.GetAllAccountingPeriodsOperationCompleted Is Nothing) Then
                Me.GetAllAccountingPeriodsOperationCompleted = AddressOf Me.OnGetAllAccountingPeriodsOperationCompleted
            End If
            ' InvokeAsync returns at once. When the reply arrives, the base class calls the stored
            ' delegate with an InvokeCompletedEventArgs, posted through the synchronization
            ' context captured when the call started. userState is handed back unchanged in that
            ' argument.
            Me.InvokeAsync("GetAllAccountingPeriods", New Object(-1) {}, Me.GetAllAccountingPeriodsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Same completion pattern as the LoadAgencyVoucherAudit handler above, but the raw results
        ''' go to GetAllAccountingPeriodsCompletedEventArgs and GetAllAccountingPeriodsCompleted is
        ''' raised.
        ''' </summary>
        Private Sub OnGetAllAccountingPeriodsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllAccountingPeriodsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAllAccountingPeriodsCompleted(Me, New GetAllAccountingPeriodsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/SaveAccountingPeriods", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveAccountingPeriods(ByVal accoutningPeriods As String) As String
            ' With the wrapped parameter style, the parameter name of this attributed method
            ' becomes the request element name. The spelling accoutningPeriods is therefore part
            ' of what the service receives, and renaming it changes the request. The one string is
            ' the only element of the argument array.
            Dim results() As Object = Me.Invoke("SaveAccountingPeriods", New Object() {accoutningPeriods})
            ' Returns the service's reply string unchanged; nothing here inspects its content, so
            ' callers interpret it.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveAccountingPeriods(ByVal accoutningPeriods As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The base class matches argument array entries by position to the parameters of
            ' SaveAccountingPeriods. Any added input must keep the same order in this array, in
            ' the Async array and in the blocking call.
            Return Me.BeginInvoke("SaveAccountingPeriods", New Object() {accoutningPeriods}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveAccountingPeriods(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Mirrors EndGetAllAccountingPeriods: it blocks until done, rethrows failures and
            ' reads index 0 as a String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveAccountingPeriodsAsync(ByVal accoutningPeriods As String)
            ' Convenience overload; it passes Nothing as userState.
            Me.SaveAccountingPeriodsAsync(accoutningPeriods, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveAccountingPeriodsAsync(ByVal accoutningPeriods As String, ByVal userState As Object)
            ' SaveAccountingPeriodsOperationCompleted is kept apart from every other operation's
            ' delegate field, so this operation's completions reach only its own handler and
            ' event.
            If (Me.SaveAccountingPeriodsOperationCompleted Is Nothing) Then
                Me.SaveAccountingPeriodsOperationCompleted = AddressOf Me.OnSaveAccountingPeriodsOperationCompleted
            End If
            ' The string travels as the single entry of the argument array, exactly as in the
            ' blocking SaveAccountingPeriods call.
            Me.InvokeAsync("SaveAccountingPeriods", New Object() {accoutningPeriods}, Me.SaveAccountingPeriodsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SaveAccountingPeriodsCompleted, the plural form, not
        ''' SaveAccountingPeriodCompleted further down. The two operations differ by one letter in
        ''' every name and string, so edits must keep them apart.
        ''' </summary>
        Private Sub OnSaveAccountingPeriodsOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveAccountingPeriodsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The result array is wrapped in SaveAccountingPeriodsCompletedEventArgs, which
                ' holds the reply string at index 0 as returned by the service.
                RaiseEvent SaveAccountingPeriodsCompleted(Me, New SaveAccountingPeriodsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/SaveAccountingPeriod", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveAccountingPeriod(ByVal accountingPeriod As String) As String
            ' The operation name string chooses which attributed method the base class uses, and
            ' with it the SOAP action and element names. Dropping or adding the trailing s here
            ' would target SaveAccountingPeriods instead.
            Dim results() As Object = Me.Invoke("SaveAccountingPeriod", New Object() {accountingPeriod})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveAccountingPeriod(ByVal accountingPeriod As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same name string and single-entry argument array as the blocking
            ' SaveAccountingPeriod call, so both forms send identical requests.
            Return Me.BeginInvoke("SaveAccountingPeriod", New Object() {accountingPeriod}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveAccountingPeriod(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Reads the single String result at index 0 after EndInvoke has rethrown any failure
            ' from BeginSaveAccountingPeriod.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveAccountingPeriodAsync(ByVal accountingPeriod As String)
            Me.SaveAccountingPeriodAsync(accountingPeriod, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveAccountingPeriodAsync(ByVal accountingPeriod As String, ByVal userState As Object)
            ' Lazily creates the delegate for OnSaveAccountingPeriodOperationCompleted, the
            ' singular handler, which is distinct from the plural one above.
            If (Me.SaveAccountingPeriodOperationCompleted Is Nothing) Then
                Me.SaveAccountingPeriodOperationCompleted = AddressOf Me.OnSaveAccountingPeriodOperationCompleted
            End If
            ' accountingPeriod is boxed into the argument array unchanged; the base class
            ' serializes it when the request is sent.
            Me.InvokeAsync("SaveAccountingPeriod", New Object() {accountingPeriod}, Me.SaveAccountingPeriodOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveAccountingPeriodOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveAccountingPeriodCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the results in SaveAccountingPeriodCompletedEventArgs and raises the
                ' singular SaveAccountingPeriodCompleted event.
                RaiseEvent SaveAccountingPeriodCompleted(Me, New SaveAccountingPeriodCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/GetAllFunds", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetAllFunds() As String
            ' Takes no inputs, as GetAllAccountingPeriods does, and returns the whole fund set as
            ' one string in one response.
            Dim results() As Object = Me.Invoke("GetAllFunds", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAllFunds(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The empty argument array must match the zero parameters of GetAllFunds, or the base
            ' class cannot pair the arguments with that method's parameters.
            Return Me.BeginInvoke("GetAllFunds", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAllFunds(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A failed or faulted BeginGetAllFunds request throws here; otherwise index 0 is
            ' returned as a String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAllFundsAsync()
            Me.GetAllFundsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAllFundsAsync(ByVal userState As Object)
            ' The delegate is created once per instance; afterwards every GetAllFundsAsync call
            ' passes the same OnGetAllFundsOperationCompleted delegate.
            If (Me.GetAllFundsOperationCompleted Is Nothing) Then
                Me.GetAllFundsOperationCompleted = AddressOf Me.OnGetAllFundsOperationCompleted
            End If
            Me.InvokeAsync("GetAllFunds", New Object(-1) {}, Me.GetAllFundsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllFundsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllFundsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GetAllFundsCompleted only when the event field checked above has a
                ' handler attached.
                RaiseEvent GetAllFundsCompleted(Me, New GetAllFundsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/SaveFund", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveFund(ByVal fund As String) As String
            ' Sends one fund string and returns the service's reply string. Neither value is
            ' checked or transformed on the client side.
            Dim results() As Object = Me.Invoke("SaveFund", New Object() {fund})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveFund(ByVal fund As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The fund string is boxed as the only argument, matching the single parameter of
            ' SaveFund.
            Return Me.BeginInvoke("SaveFund", New Object() {fund}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveFund(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveFundAsync(ByVal fund As String)
            Me.SaveFundAsync(fund, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveFundAsync(ByVal fund As String, ByVal userState As Object)
            ' Same lazy, one-time delegate setup as the other operations, using the
            ' SaveFund-specific field and handler.
            If (Me.SaveFundOperationCompleted Is Nothing) Then
                Me.SaveFundOperationCompleted = AddressOf Me.OnSaveFundOperationCompleted
            End If
            Me.InvokeAsync("SaveFund", New Object() {fund}, Me.SaveFundOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveFundOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveFundCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the raw results in SaveFundCompletedEventArgs for listeners of
                ' SaveFundCompleted.
                RaiseEvent SaveFundCompleted(Me, New SaveFundCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/IsFundInUse", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function IsFundInUse(ByVal selectedFundId As Integer) As Boolean
            ' selectedFundId is boxed as an Integer, so the serializer writes it as a numeric
            ' element. This is one of the few operations that takes an id rather than a string
            ' payload.
            Dim results() As Object = Me.Invoke("IsFundInUse", New Object() {selectedFundId})
            ' CType from Object to Boolean uses VB's runtime conversion. If index 0 held Nothing,
            ' the result would be False rather than an exception, and that reads the same as "not
            ' in use".
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginIsFundInUse(ByVal selectedFundId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("IsFundInUse", New Object() {selectedFundId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndIsFundInUse(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The same Boolean conversion as the blocking call, applied after EndInvoke has
            ' surfaced any failure from BeginIsFundInUse.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IsFundInUseAsync(ByVal selectedFundId As Integer)
            Me.IsFundInUseAsync(selectedFundId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IsFundInUseAsync(ByVal selectedFundId As Integer, ByVal userState As Object)
            If (Me.IsFundInUseOperationCompleted Is Nothing) Then
                Me.IsFundInUseOperationCompleted = AddressOf Me.OnIsFundInUseOperationCompleted
            End If
            ' The Integer id is boxed into the array just as in IsFundInUse. The completion later
            ' arrives through OnIsFundInUseOperationCompleted.
            Me.InvokeAsync("IsFundInUse", New Object() {selectedFundId}, Me.IsFundInUseOperationCompleted, userState)
        End Sub
        
        Private Sub OnIsFundInUseOperationCompleted(ByVal arg As Object)
            If (Not (Me.IsFundInUseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Boolean answer stays inside the raw Results array that
                ' IsFundInUseCompletedEventArgs receives; it is not converted here.
                RaiseEvent IsFundInUseCompleted(Me, New IsFundInUseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/DeleteFund", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub DeleteFund(ByVal fund As String)
            ' DeleteFund has no return value, so the results array from Invoke is ignored, and
            ' success shows only as the absence of an exception. No method in this class calls
            ' IsFundInUse first, so any such check is up to the caller.
            Me.Invoke("DeleteFund", New Object() {fund})
        End Sub
        
        '''<remarks/>
        Public Function BeginDeleteFund(ByVal fund As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Deletion here takes the fund as a string, while IsFundInUse takes an Integer id, so
            ' callers need both forms of a fund to check and then delete it.
            Return Me.BeginInvoke("DeleteFund", New Object() {fund}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndDeleteFund(ByVal asyncResult As System.IAsyncResult)
            ' EndInvoke must still be called to observe a failure from BeginDeleteFund, even
            ' though there is no value to read.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteFundAsync(ByVal fund As String)
            Me.DeleteFundAsync(fund, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteFundAsync(ByVal fund As String, ByVal userState As Object)
            If (Me.DeleteFundOperationCompleted Is Nothing) Then
                Me.DeleteFundOperationCompleted = AddressOf Me.OnDeleteFundOperationCompleted
            End If
            ' Passes the fund string and the cached OnDeleteFundOperationCompleted delegate; the
            ' call returns before the service acts.
            Me.InvokeAsync("DeleteFund", New Object() {fund}, Me.DeleteFundOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteFundOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteFundCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' DeleteFund yields no result, so the plain AsyncCompletedEventArgs is raised
                ' without Results. Listeners learn the outcome only from Error and Cancelled.
                RaiseEvent DeleteFundCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/GetAllStatements", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetAllStatements() As String
            ' Returns every statement as one string in one response, with no inputs, following the
            ' pattern of the other GetAll operations.
            Dim results() As Object = Me.Invoke("GetAllStatements", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAllStatements(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Zero-element argument array, as with the other parameterless operations.
            Return Me.BeginInvoke("GetAllStatements", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAllStatements(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAllStatementsAsync()
            Me.GetAllStatementsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAllStatementsAsync(ByVal userState As Object)
            ' Creates the GetAllStatements completion delegate on first use only.
            If (Me.GetAllStatementsOperationCompleted Is Nothing) Then
                Me.GetAllStatementsOperationCompleted = AddressOf Me.OnGetAllStatementsOperationCompleted
            End If
            Me.InvokeAsync("GetAllStatements", New Object(-1) {}, Me.GetAllStatementsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllStatementsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllStatementsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the results in GetAllStatementsCompletedEventArgs and raises
                ' GetAllStatementsCompleted.
                RaiseEvent GetAllStatementsCompleted(Me, New GetAllStatementsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/SaveStatement", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveStatement(ByVal statement As String) As String
            ' Sends one statement string and returns the service's reply string; any meaning in
            ' that reply is for the caller to interpret.
            Dim results() As Object = Me.Invoke("SaveStatement", New Object() {statement})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveStatement(ByVal statement As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The statement string becomes the only entry of the argument array, in the position
            ' of the single SaveStatement parameter.
            Return Me.BeginInvoke("SaveStatement", New Object() {statement}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveStatement(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveStatementAsync(ByVal statement As String)
            Me.SaveStatementAsync(statement, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveStatementAsync(ByVal statement As String, ByVal userState As Object)
            If (Me.SaveStatementOperationCompleted Is Nothing) Then
                Me.SaveStatementOperationCompleted = AddressOf Me.OnSaveStatementOperationCompleted
            End If
            ' The userState supplied here comes back unchanged in SaveStatementCompletedEventArgs,
            ' so callers can match replies to requests.
            Me.InvokeAsync("SaveStatement", New Object() {statement}, Me.SaveStatementOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveStatementOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveStatementCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveStatementCompleted(Me, New SaveStatementCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/GetStatement", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStatement(ByVal statementId As Integer) As String
            ' Fetches a single statement by Integer id, in contrast to GetAllStatements, which
            ' returns them all. The id is boxed into the argument array.
            Dim results() As Object = Me.Invoke("GetStatement", New Object() {statementId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetStatement(ByVal statementId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same id argument as GetStatement; EndGetStatement must receive the
            ' IAsyncResult returned here.
            Return Me.BeginInvoke("GetStatement", New Object() {statementId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetStatement(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetStatementAsync(ByVal statementId As Integer)
            Me.GetStatementAsync(statementId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetStatementAsync(ByVal statementId As Integer, ByVal userState As Object)
            If (Me.GetStatementOperationCompleted Is Nothing) Then
                Me.GetStatementOperationCompleted = AddressOf Me.OnGetStatementOperationCompleted
            End If
            ' Same event-based flow as the other operations, with the id boxed into the argument
            ' array and OnGetStatementOperationCompleted as the callback.
            Me.InvokeAsync("GetStatement", New Object() {statementId}, Me.GetStatementOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetStatementOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetStatementCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetStatementCompleted(Me, New GetStatementCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/GetStatementLines", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetStatementLines(ByVal statementId As Integer) As String
            ' Takes the same statement id as GetStatement but is a separate operation, so reading
            ' a statement and its lines takes two round trips, and nothing here keeps the two
            ' replies consistent.
            Dim results() As Object = Me.Invoke("GetStatementLines", New Object() {statementId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetStatementLines(ByVal statementId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of GetStatementLines; the id is boxed exactly as in the blocking
            ' call.
            Return Me.BeginInvoke("GetStatementLines", New Object() {statementId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetStatementLines(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetStatementLinesAsync(ByVal statementId As Integer)
            Me.GetStatementLinesAsync(statementId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetStatementLinesAsync(ByVal statementId As Integer, ByVal userState As Object)
            If (Me.GetStatementLinesOperationCompleted Is Nothing) Then
                Me.GetStatementLinesOperationCompleted = AddressOf Me.OnGetStatementLinesOperationCompleted
            End If
            ' Completions go to OnGetStatementLinesOperationCompleted, which wraps the results in
            ' GetStatementLinesCompletedEventArgs.
            Me.InvokeAsync("GetStatementLines", New Object() {statementId}, Me.GetStatementLinesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetStatementLinesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetStatementLinesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetStatementLinesCompleted(Me, New GetStatementLinesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/SaveStatementLine", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveStatementLine(ByVal statementLine As String) As String
            ' Saves one statement line passed as a string and returns the service's reply string,
            ' matching the shape of SaveStatement.
            Dim results() As Object = Me.Invoke("SaveStatementLine", New Object() {statementLine})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveStatementLine(ByVal statementLine As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The statementLine string is the only argument, matching the single SaveStatementLine
            ' parameter.
            Return Me.BeginInvoke("SaveStatementLine", New Object() {statementLine}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveStatementLine(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Rethrows any failure from BeginSaveStatementLine, then returns index 0 as a String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveStatementLineAsync(ByVal statementLine As String)
            Me.SaveStatementLineAsync(statementLine, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveStatementLineAsync(ByVal statementLine As String, ByVal userState As Object)
            ' The delegate is cached in SaveStatementLineOperationCompleted on the first
            ' event-based call.
            If (Me.SaveStatementLineOperationCompleted Is Nothing) Then
                Me.SaveStatementLineOperationCompleted = AddressOf Me.OnSaveStatementLineOperationCompleted
            End If
            ' Starts the request and returns at once. OnSaveStatementLineOperationCompleted
            ' receives the completion together with the caller's userState.
            Me.InvokeAsync("SaveStatementLine", New Object() {statementLine}, Me.SaveStatementLineOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
