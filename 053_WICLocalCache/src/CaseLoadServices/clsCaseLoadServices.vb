' Wraps remote report and statistics operations of a SOAP web service, offering each one in three
' calling styles on a SoapHttpClientProtocol subclass: a blocking call, a Begin/End pair, and an
' event-based Async method. Every style hands the operation name and an argument array to the base
' protocol. The protocol builds the request from the attributes on the blocking method of that
' name, and it returns the response values as an Object array whose first element is the string
' result. The event-based style creates one callback delegate per operation on first use. That
' callback turns the framework's completion data into a typed event-args object and raises the
' matching Completed event. The event-args classes at the end keep the raw result array and hand
' out the string only after checking for an error or cancellation.
Imports System.Data.SqlClient
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.SQLServer
Imports Wic.Common
Imports DRALENIA.BPDS.DataAccess.Transactions
Imports ICSharpCode.SharpZipLib.Zip
Imports Wic.Utilities

Namespace CaseLoadServices
Partial Public Class CaseLoadServices
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

    '''<remarks/>
    Public Overloads Sub GetParticipationProcStatsReportDataAsync(ByVal selectedYearMonth As String, ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedAgencyId As String, ByVal selectedServiceSiteId As String, ByVal reportBY As StateOfficeReportEnum)
        ' Passes Nothing as userState. A caller that needs to tell concurrent calls apart in the
        ' Completed handler, or cancel one of them, must use the other overload and supply its own
        ' token.
        Me.GetParticipationProcStatsReportDataAsync(selectedYearMonth, invokedFrom, selectedAgencyId, selectedServiceSiteId, reportBY, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub GetParticipationProcStatsReportDataAsync(ByVal selectedYearMonth As String, ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedAgencyId As String, ByVal selectedServiceSiteId As String, ByVal reportBY As StateOfficeReportEnum, ByVal userState As Object)
        ' The completion delegate is created on the first asynchronous call and reused for every
        ' later one, so each completion of this operation goes through
        ' OnGetParticipationProcStatsReportDataOperationCompleted.
        If (Me.GetParticipationProcStatsReportDataOperationCompleted Is Nothing) Then
            Me.GetParticipationProcStatsReportDataOperationCompleted = AddressOf Me.OnGetParticipationProcStatsReportDataOperationCompleted
        End If
        ' The argument order must match the parameter order of the service operation. When the
        ' response or an error arrives, the base class posts the delegate back on the caller's
        ' synchronization context and passes it an InvokeCompletedEventArgs.
        Me.InvokeAsync("GetParticipationProcStatsReportData", New Object() {selectedYearMonth, invokedFrom, selectedAgencyId, selectedServiceSiteId, reportBY}, Me.GetParticipationProcStatsReportDataOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Receives the InvokeCompletedEventArgs that the base protocol created for a call started
    ''' through InvokeAsync, which is why the direct CType below is used without a type test.
    ''' </summary>
    Private Sub OnGetParticipationProcStatsReportDataOperationCompleted(ByVal arg As Object)
        ' GetParticipationProcStatsReportDataCompletedEvent is the backing field of the Completed
        ' event and is Nothing while no handler is attached. In that case the result is dropped
        ' and no args object is built.
        If (Not (Me.GetParticipationProcStatsReportDataCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results, Error, Cancelled and UserState are forwarded unchanged, so a handler sees
            ' exactly what the protocol reported, including the caller's userState token.
            RaiseEvent GetParticipationProcStatsReportDataCompleted(Me, New GetParticipationProcStatsReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GetRdmdFIExpendituresReportData", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), CompressionSoapExtensionAttribute()> _
    Public Function GetRdmdFIExpendituresReportData(ByVal selectedYearMonth As String, ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedAgencyId As String, ByVal reportBY As StateOfficeReportEnum) As String
        ' The base protocol finds this method's SoapDocumentMethodAttribute through this name
        ' string, so the string must equal the method name exactly. The SOAP action, the wrapped
        ' literal message shape, the namespaces and the CompressionSoapExtensionAttribute
        ' extension all come from that attribute set. The Begin and Async forms below reuse it by
        ' passing the same name.
        Dim results() As Object = Me.Invoke("GetRdmdFIExpendituresReportData", New Object() {selectedYearMonth, invokedFrom, selectedAgencyId, reportBY})
        ' The response carries a single return value, read at index 0 and cast to String. A SOAP
        ' fault makes Invoke throw before this line runs.
        Return CType(results(0), String)
    End Function

    '''<remarks/>
    Public Function BeginGetRdmdFIExpendituresReportData(ByVal selectedYearMonth As String, ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedAgencyId As String, ByVal reportBY As StateOfficeReportEnum, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Starts the same request without blocking. The callback fires when the response arrives,
        ' and asyncState comes back on the returned IAsyncResult, which must later be passed to
        ' EndGetRdmdFIExpendituresReportData.
        Return Me.BeginInvoke("GetRdmdFIExpendituresReportData", New Object() {selectedYearMonth, invokedFrom, selectedAgencyId, reportBY}, callback, asyncState)
    End Function

    '''<remarks/>
    Public Function EndGetRdmdFIExpendituresReportData(ByVal asyncResult As System.IAsyncResult) As String
        ' EndInvoke waits for the call if it is still running and rethrows any fault or transport
        ' error from it, so failures surface here rather than in
        ' BeginGetRdmdFIExpendituresReportData.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    '''<remarks/>
    Public Overloads Sub GetRdmdFIExpendituresReportDataAsync(ByVal selectedYearMonth As String, ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedAgencyId As String, ByVal reportBY As StateOfficeReportEnum)
        Me.GetRdmdFIExpendituresReportDataAsync(selectedYearMonth, invokedFrom, selectedAgencyId, reportBY, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub GetRdmdFIExpendituresReportDataAsync(ByVal selectedYearMonth As String, ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedAgencyId As String, ByVal reportBY As StateOfficeReportEnum, ByVal userState As Object)
        ' The same lazy, one-time delegate setup is used for every operation. One field serves all
        ' pending calls of this operation, and those calls are told apart only by their userState.
        If (Me.GetRdmdFIExpendituresReportDataOperationCompleted Is Nothing) Then
            Me.GetRdmdFIExpendituresReportDataOperationCompleted = AddressOf Me.OnGetRdmdFIExpendituresReportDataOperationCompleted
        End If
        Me.InvokeAsync("GetRdmdFIExpendituresReportData", New Object() {selectedYearMonth, invokedFrom, selectedAgencyId, reportBY}, Me.GetRdmdFIExpendituresReportDataOperationCompleted, userState)
    End Sub

    Private Sub OnGetRdmdFIExpendituresReportDataOperationCompleted(ByVal arg As Object)
        ' With no subscriber, a finished call is silently ignored, including one that failed.
        If (Not (Me.GetRdmdFIExpendituresReportDataCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetRdmdFIExpendituresReportDataCompleted(Me, New GetRdmdFIExpendituresReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GetFoodInstrumentPackageCostReportData", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), CompressionSoapExtensionAttribute()> _
    Public Function GetFoodInstrumentPackageCostReportData(ByVal selectedYearMonth As String, ByVal invokedFrom As Integer, ByVal selectedAgency As String, ByVal reportBY As Integer) As String
        ' Unlike the neighbouring operations, invokedFrom and reportBY are typed Integer here.
        ' Callers pass raw numbers, and the serializer writes them as numbers instead of as enum
        ' member names.
        Dim results() As Object = Me.Invoke("GetFoodInstrumentPackageCostReportData", New Object() {selectedYearMonth, invokedFrom, selectedAgency, reportBY})
        Return CType(results(0), String)
    End Function

    '''<remarks/>
    Public Function BeginGetFoodInstrumentPackageCostReportData(ByVal selectedYearMonth As String, ByVal invokedFrom As Integer, ByVal selectedAgency As String, ByVal reportBY As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The argument array mirrors the blocking call exactly, Integer values included, so both
        ' styles send the same message.
        Return Me.BeginInvoke("GetFoodInstrumentPackageCostReportData", New Object() {selectedYearMonth, invokedFrom, selectedAgency, reportBY}, callback, asyncState)
    End Function

    '''<remarks/>
    Public Function EndGetFoodInstrumentPackageCostReportData(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' The result is cast straight to String, as in the blocking form. A Nothing element gives
        ' Nothing rather than an error.
        Return CType(results(0), String)
    End Function

    '''<remarks/>
    Public Overloads Sub GetFoodInstrumentPackageCostReportDataAsync(ByVal selectedYearMonth As String, ByVal invokedFrom As Integer, ByVal selectedAgency As String, ByVal reportBY As Integer)
        Me.GetFoodInstrumentPackageCostReportDataAsync(selectedYearMonth, invokedFrom, selectedAgency, reportBY, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub GetFoodInstrumentPackageCostReportDataAsync(ByVal selectedYearMonth As String, ByVal invokedFrom As Integer, ByVal selectedAgency As String, ByVal reportBY As Integer, ByVal userState As Object)
        ' The first asynchronous call of this operation fixes the delegate used by all later
        ' calls.
        If (Me.GetFoodInstrumentPackageCostReportDataOperationCompleted Is Nothing) Then
            Me.GetFoodInstrumentPackageCostReportDataOperationCompleted = AddressOf Me.OnGetFoodInstrumentPackageCostReportDataOperationCompleted
        End If
        ' A pending call is identified by userState. Reusing a token that is still in flight for
        ' another call makes the base protocol throw.
        Me.InvokeAsync("GetFoodInstrumentPackageCostReportData", New Object() {selectedYearMonth, invokedFrom, selectedAgency, reportBY}, Me.GetFoodInstrumentPackageCostReportDataOperationCompleted, userState)
    End Sub

    Private Sub OnGetFoodInstrumentPackageCostReportDataOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetFoodInstrumentPackageCostReportDataCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The typed args object is built only here, after the subscriber check above.
            RaiseEvent GetFoodInstrumentPackageCostReportDataCompleted(Me, New GetFoodInstrumentPackageCostReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GetRdmdParticipationUnduplicatedYe" & _
    "arlyReportData", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), CompressionSoapExtensionAttribute()> _
    Public Function GetRdmdParticipationUnduplicatedYearlyReportData(ByVal selectedYearMonth As String, ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedAgency As String, ByVal reportBY As StateOfficeReportEnum) As String
        ' The SOAP action in the attribute above is split across two literals joined with an
        ' ampersand. The name passed here must still equal the method name in one piece.
        Dim results() As Object = Me.Invoke("GetRdmdParticipationUnduplicatedYearlyReportData", New Object() {selectedYearMonth, invokedFrom, selectedAgency, reportBY})
        Return CType(results(0), String)
    End Function

    '''<remarks/>
    Public Function BeginGetRdmdParticipationUnduplicatedYearlyReportData(ByVal selectedYearMonth As String, ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedAgency As String, ByVal reportBY As StateOfficeReportEnum, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The argument order is selectedYearMonth, invokedFrom, selectedAgency, reportBY, the same
        ' as the blocking call.
        Return Me.BeginInvoke("GetRdmdParticipationUnduplicatedYearlyReportData", New Object() {selectedYearMonth, invokedFrom, selectedAgency, reportBY}, callback, asyncState)
    End Function

    '''<remarks/>
    Public Function EndGetRdmdParticipationUnduplicatedYearlyReportData(ByVal asyncResult As System.IAsyncResult) As String
        ' Call this once for each IAsyncResult returned by
        ' BeginGetRdmdParticipationUnduplicatedYearlyReportData.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    '''<remarks/>
    Public Overloads Sub GetRdmdParticipationUnduplicatedYearlyReportDataAsync(ByVal selectedYearMonth As String, ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedAgency As String, ByVal reportBY As StateOfficeReportEnum)
        Me.GetRdmdParticipationUnduplicatedYearlyReportDataAsync(selectedYearMonth, invokedFrom, selectedAgency, reportBY, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub GetRdmdParticipationUnduplicatedYearlyReportDataAsync(ByVal selectedYearMonth As String, ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedAgency As String, ByVal reportBY As StateOfficeReportEnum, ByVal userState As Object)
        ' Same lazy delegate setup, this time bound to the unduplicated-yearly completion handler.
        If (Me.GetRdmdParticipationUnduplicatedYearlyReportDataOperationCompleted Is Nothing) Then
            Me.GetRdmdParticipationUnduplicatedYearlyReportDataOperationCompleted = AddressOf Me.OnGetRdmdParticipationUnduplicatedYearlyReportDataOperationCompleted
        End If
        Me.InvokeAsync("GetRdmdParticipationUnduplicatedYearlyReportData", New Object() {selectedYearMonth, invokedFrom, selectedAgency, reportBY}, Me.GetRdmdParticipationUnduplicatedYearlyReportDataOperationCompleted, userState)
    End Sub

    Private Sub OnGetRdmdParticipationUnduplicatedYearlyReportDataOperationCompleted(ByVal arg As Object)
        ' No handler attached means no event and no args object.
        If (Not (Me.GetRdmdParticipationUnduplicatedYearlyReportDataCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetRdmdParticipationUnduplicatedYearlyReportDataCompleted(Me, New GetRdmdParticipationUnduplicatedYearlyReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GetSummaryStatsSupplementalItems", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), CompressionSoapExtensionAttribute()> _
    Public Function GetSummaryStatsSupplementalItems(ByVal Month As Integer, ByVal Year As Integer, ByVal SQLType As String) As String
        ' Month and Year are sent as separate integers and SQLType as free text. Nothing here
        ' checks their ranges, so a value such as month 13 reaches the service unchanged.
        Dim results() As Object = Me.Invoke("GetSummaryStatsSupplementalItems", New Object() {Month, Year, SQLType})
        Return CType(results(0), String)
    End Function

    '''<remarks/>
    Public Function BeginGetSummaryStatsSupplementalItems(ByVal Month As Integer, ByVal Year As Integer, ByVal SQLType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The three values go into the array in the order Month, Year, SQLType, matching the
        ' service parameters.
        Return Me.BeginInvoke("GetSummaryStatsSupplementalItems", New Object() {Month, Year, SQLType}, callback, asyncState)
    End Function

    '''<remarks/>
    Public Function EndGetSummaryStatsSupplementalItems(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' The reply is again a single string at index 0.
        Return CType(results(0), String)
    End Function

    '''<remarks/>
    Public Overloads Sub GetSummaryStatsSupplementalItemsAsync(ByVal Month As Integer, ByVal Year As Integer, ByVal SQLType As String)
        Me.GetSummaryStatsSupplementalItemsAsync(Month, Year, SQLType, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub GetSummaryStatsSupplementalItemsAsync(ByVal Month As Integer, ByVal Year As Integer, ByVal SQLType As String, ByVal userState As Object)
        If (Me.GetSummaryStatsSupplementalItemsOperationCompleted Is Nothing) Then
            Me.GetSummaryStatsSupplementalItemsOperationCompleted = AddressOf Me.OnGetSummaryStatsSupplementalItemsOperationCompleted
        End If
        ' Calls started here finish through OnGetSummaryStatsSupplementalItemsOperationCompleted,
        ' which raises GetSummaryStatsSupplementalItemsCompleted only if a handler is attached.
        Me.InvokeAsync("GetSummaryStatsSupplementalItems", New Object() {Month, Year, SQLType}, Me.GetSummaryStatsSupplementalItemsOperationCompleted, userState)
    End Sub

    Private Sub OnGetSummaryStatsSupplementalItemsOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetSummaryStatsSupplementalItemsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetSummaryStatsSupplementalItemsCompleted(Me, New GetSummaryStatsSupplementalItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GetSummaryStatsBreastfeedingItems", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), CompressionSoapExtensionAttribute()> _
    Public Function GetSummaryStatsBreastfeedingItems(ByVal Month As Integer, ByVal Year As Integer) As String
        ' Takes only Month and Year, so the argument array has two elements. Adding a parameter
        ' means changing this array, the Begin array and the Async array together.
        Dim results() As Object = Me.Invoke("GetSummaryStatsBreastfeedingItems", New Object() {Month, Year})
        Return CType(results(0), String)
    End Function

    '''<remarks/>
    Public Function BeginGetSummaryStatsBreastfeedingItems(ByVal Month As Integer, ByVal Year As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The two-element array must stay identical to the one in the blocking call.
        Return Me.BeginInvoke("GetSummaryStatsBreastfeedingItems", New Object() {Month, Year}, callback, asyncState)
    End Function

    '''<remarks/>
    Public Function EndGetSummaryStatsBreastfeedingItems(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    '''<remarks/>
    Public Overloads Sub GetSummaryStatsBreastfeedingItemsAsync(ByVal Month As Integer, ByVal Year As Integer)
        ' Passes Nothing as the token, so this call cannot be singled out in the Completed
        ' handler.
        Me.GetSummaryStatsBreastfeedingItemsAsync(Month, Year, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub GetSummaryStatsBreastfeedingItemsAsync(ByVal Month As Integer, ByVal Year As Integer, ByVal userState As Object)
        If (Me.GetSummaryStatsBreastfeedingItemsOperationCompleted Is Nothing) Then
            Me.GetSummaryStatsBreastfeedingItemsOperationCompleted = AddressOf Me.OnGetSummaryStatsBreastfeedingItemsOperationCompleted
        End If
        ' Uses the stored delegate for this operation, which was created on the first line of this
        ' method if it was still Nothing.
        Me.InvokeAsync("GetSummaryStatsBreastfeedingItems", New Object() {Month, Year}, Me.GetSummaryStatsBreastfeedingItemsOperationCompleted, userState)
    End Sub

    Private Sub OnGetSummaryStatsBreastfeedingItemsOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetSummaryStatsBreastfeedingItemsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Error and Cancelled travel with the results, so handlers must check them before
            ' using the outcome.
            RaiseEvent GetSummaryStatsBreastfeedingItemsCompleted(Me, New GetSummaryStatsBreastfeedingItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    Public Shadows Sub CancelAsync(ByVal userState As Object)
        ' Shadows the base method to expose it on this class. It cancels the pending InvokeAsync
        ' call registered under userState, and that call's completion then reports Cancelled as
        ' True.
        MyBase.CancelAsync(userState)
    End Sub

    Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
        ' Returns False for a missing url before any parsing is attempted.
        If ((url Is Nothing) _
                    OrElse (url Is String.Empty)) Then
            Return False
        End If
        ' New Uri throws UriFormatException for a relative or malformed url, so such input ends in
        ' an exception, not in False.
        Dim wsUri As Uri = New Uri(url)
        ' Both tests must hold. A high port on another host, or localhost on a low port, gives
        ' False.
        If ((wsUri.Port >= 1024) _
                    AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
            Return True
        End If
        Return False
    End Function
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Diagnostics.DebuggerStepThroughAttribute()> _
Public Class GetDualEnrollmentItemsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Holds the response values exactly as the base protocol delivered them. The string result is
    ''' element 0.
    ''' </summary>
    Private results() As Object

    ''' <summary>
    ''' Friend, so only code in this assembly can build these args.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        ' The base constructor stores exception, cancelled and userState, which the Error,
        ' Cancelled and UserState properties then expose.
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '''<remarks/>
    Public ReadOnly Property Result() As String
        Get
            ' RaiseExceptionIfNecessary throws a TargetInvocationException wrapping Error when the
            ' call failed, or an InvalidOperationException when it was cancelled. Result therefore
            ' yields a value only after a successful call.
            Me.RaiseExceptionIfNecessary()
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Diagnostics.DebuggerStepThroughAttribute()> _
Public Class LoadInfantFormulaIssueByAgeCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    ''' <summary>
    ''' Built with the same four values as the other args classes.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' Arrays are reference types, so this keeps the caller's array itself. Later changes to it
        ' show through Result.
        Me.results = results
    End Sub

    '''<remarks/>
    Public ReadOnly Property Result() As String
        Get
            ' Reading Result in a handler without first checking Error or Cancelled can throw
            ' here.
            Me.RaiseExceptionIfNecessary()
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Diagnostics.DebuggerStepThroughAttribute()> _
Public Class LoadRptdParticipationWicUnDuplicatedCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    ''' <summary>
    ''' Same constructor shape: results first, then the three values for the base class.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '''<remarks/>
    Public ReadOnly Property Result() As String
        Get
            ' The check runs on every read of Result, because the property recomputes instead of
            ' caching.
            Me.RaiseExceptionIfNecessary()
            ' Expects results to hold at least one element. CType turns a Nothing element into a
            ' Nothing string.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Diagnostics.DebuggerStepThroughAttribute()> _
Public Class LoadIncomeEligibilityCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    ''' <summary>
    ''' results may hold the returned values while exception is set. Result still refuses to return
    ''' them in that case.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '''<remarks/>
    Public ReadOnly Property Result() As String
        Get
            ' A cancelled call throws here even when results holds data.
            Me.RaiseExceptionIfNecessary()
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Diagnostics.DebuggerStepThroughAttribute()> _
Public Class LoadFIRedemptionCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    ''' <summary>
    ''' results is kept as given, without checks on its length or element types.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '''<remarks/>
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary()
            ' A non-string element at index 0 would raise InvalidCastException from this cast.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Diagnostics.DebuggerStepThroughAttribute()> _
Public Class GetDualPartcipationCasesItemsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    ''' <summary>
    ''' The constructor only stores values, and all checking is deferred to Result.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '''<remarks/>
    Public ReadOnly Property Result() As String
        Get
            ' The error check comes first, so a failed call never reaches the index below.
            Me.RaiseExceptionIfNecessary()
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Diagnostics.DebuggerStepThroughAttribute()> _
Public Class GetDualParticipationFileItemsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    ''' <summary>
    ''' Same pattern, with exception, cancelled and userState handed straight to
    ''' AsyncCompletedEventArgs.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '''<remarks/>
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary()
            ' Only the first element is exposed. Any further values in results stay private.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Diagnostics.DebuggerStepThroughAttribute()> _
Public Class GetStatewideEducationContactsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    ''' <summary>
    ''' userState is passed through so a handler can match this completion to the call that started
    ''' it.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '''<remarks/>
    Public ReadOnly Property Result() As String
        Get
            ' Throws instead of returning a partial result when the call failed or was cancelled.
            Me.RaiseExceptionIfNecessary()
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Diagnostics.DebuggerStepThroughAttribute()> _
Public Class GetFormulaComplianceReportItemsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    ''' <summary>
    ''' The results array is the sole source for Result.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '''<remarks/>
    Public ReadOnly Property Result() As String
        Get
            ' Callers that want to avoid exceptions can test Error and Cancelled first and skip
            ' Result.
            Me.RaiseExceptionIfNecessary()
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Diagnostics.DebuggerStepThroughAttribute()> _
Public Class LoadClinicActivityCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    ''' <summary>
    ''' Same four-value constructor as the classes above.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '''<remarks/>
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary()
            ' Returns element 0 as String, with the same cast rules as the other args classes.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Diagnostics.DebuggerStepThroughAttribute()> _
Public Class LoadComPrenatalPostpartumCertCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    ''' <summary>
    ''' Stores results for the later Result read.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '''<remarks/>
    Public ReadOnly Property Result() As String
        Get
            ' Applies the same error-then-cancel check before exposing data.
            Me.RaiseExceptionIfNecessary()
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Diagnostics.DebuggerStepThroughAttribute()> _
Public Class LoadNutritionalRiskFactorAtCertByCatCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    ''' <summary>
    ''' The last of the args classes here, with the same storage contract as the rest.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '''<remarks/>
    Public ReadOnly Property Result() As String
        Get
            ' An error or cancellation recorded by the base class stops the read here.
            Me.RaiseExceptionIfNecessary()
            ' Element 0 is the service's single string return value, cast as in every other args
            ' class.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class
End Namespace
