' Client-side proxy for a SOAP web service covering reconciliation report data, a base food limit
' lookup, file transmission and EBT issuance bookkeeping, written as a partial class that derives
' from SoapHttpClientProtocol. Each remote operation is exposed three ways: a blocking call
' through Invoke, a Begin/End pair through BeginInvoke and EndInvoke, and an event-based Async
' overload pair through InvokeAsync. On the Async path a per-operation completion delegate is
' created on first use and kept in a field; when the reply arrives, that delegate raises a
' per-operation Completed event, but only if a handler is attached. Every call passes its
' arguments as an object array in parameter order. The operation name string must match the
' attributed method so the base class can find its SOAP settings.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FoodInstrumentServices
    
    Partial Public Class FoodInstrumentService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetOneToOneReconciliationRe"& _ 
            "portData", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOneToOneReconciliationReportData(ByVal StartDate As Date, ByVal EndDate As Date) As System.Data.DataSet
            ' Invoke finds this method by the name string to read its SoapDocumentMethod settings.
            ' It serializes StartDate and EndDate, in array order, into a wrapped literal request
            ' and blocks until the reply arrives. A SOAP fault surfaces as an exception, not as a
            ' return value. Nothing here checks that StartDate precedes EndDate, so a reversed
            ' range is sent as given.
            Dim results() As Object = Me.Invoke("GetOneToOneReconciliationReportData", New Object() {StartDate, EndDate})
            ' Element zero of the returned array holds the operation's return value. CType only
            ' casts it, so if that element is Nothing the caller receives Nothing rather than an
            ' empty DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetOneToOneReconciliationReportData(ByVal StartDate As Date, ByVal EndDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking. The returned IAsyncResult must later be
            ' handed to EndGetOneToOneReconciliationReportData to collect the DataSet, and
            ' callback, when supplied, runs once the reply is ready.
            Return Me.BeginInvoke("GetOneToOneReconciliationReportData", New Object() {StartDate, EndDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetOneToOneReconciliationReportData(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' EndInvoke waits for the request started by BeginInvoke to finish, then throws any
            ' failure from that request here rather than at Begin time.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Unpacked the same way as the blocking form: element zero is the DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetOneToOneReconciliationReportDataAsync(ByVal StartDate As Date, ByVal EndDate As Date)
            ' Forwards with Nothing as the user state, so a Completed handler cannot tell
            ' overlapping calls made through this overload apart by UserState.
            Me.GetOneToOneReconciliationReportDataAsync(StartDate, EndDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetOneToOneReconciliationReportDataAsync(ByVal StartDate As Date, ByVal EndDate As Date, ByVal userState As Object)
            ' The completion delegate is created on the first Async call and kept in this field,
            ' so later calls reuse the same SendOrPostCallback instead of building a new one each
            ' time.
            If (Me.GetOneToOneReconciliationReportDataOperationCompleted Is Nothing) Then
                Me.GetOneToOneReconciliationReportDataOperationCompleted = AddressOf Me.OnGetOneToOneReconciliationReportDataOperationCompleted
            End If
            ' InvokeAsync returns at once. When the reply arrives, it calls the stored delegate
            ' with an InvokeCompletedEventArgs and carries userState through unchanged to the
            ' event.
            Me.InvokeAsync("GetOneToOneReconciliationReportData", New Object() {StartDate, EndDate}, Me.GetOneToOneReconciliationReportDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for the event-based path; InvokeAsync hands it an
        ''' InvokeCompletedEventArgs typed as Object.
        ''' </summary>
        Private Sub OnGetOneToOneReconciliationReportDataOperationCompleted(ByVal arg As Object)
            ' GetOneToOneReconciliationReportDataCompletedEvent is the backing field VB keeps for
            ' the event. With no handler attached it is Nothing, and the result, including any
            ' error, is dropped without notice.
            If (Not (Me.GetOneToOneReconciliationReportDataCompletedEvent) Is Nothing) Then
                ' The cast is needed because SendOrPostCallback delivers its argument as Object.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied into the typed event args,
                ' which is the only route by which a handler reaches the DataSet or the exception.
                RaiseEvent GetOneToOneReconciliationReportDataCompleted(Me, New GetOneToOneReconciliationReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetOneToOneReconciliationDi"& _ 
            "rectDistData", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetOneToOneReconciliationDirectDistData(ByVal StartDate As Date, ByVal EndDate As Date) As System.Data.DataSet
            ' Same two-date request shape as the report call, with StartDate first and EndDate
            ' second, but addressed to the DirectDist operation named in this string.
            Dim results() As Object = Me.Invoke("GetOneToOneReconciliationDirectDistData", New Object() {StartDate, EndDate})
            ' Element zero is cast to DataSet exactly as in the report call; a Nothing element
            ' reaches the caller as Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetOneToOneReconciliationDirectDistData(ByVal StartDate As Date, ByVal EndDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of the DirectDist request; pair it with
            ' EndGetOneToOneReconciliationDirectDistData using the returned IAsyncResult.
            Return Me.BeginInvoke("GetOneToOneReconciliationDirectDistData", New Object() {StartDate, EndDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetOneToOneReconciliationDirectDistData(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Waits for the matching BeginInvoke to finish and throws here if that request failed.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetOneToOneReconciliationDirectDistDataAsync(ByVal StartDate As Date, ByVal EndDate As Date)
            ' Convenience overload that passes Nothing as the user state.
            Me.GetOneToOneReconciliationDirectDistDataAsync(StartDate, EndDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetOneToOneReconciliationDirectDistDataAsync(ByVal StartDate As Date, ByVal EndDate As Date, ByVal userState As Object)
            ' First call stores the completion delegate; every later call reuses it.
            If (Me.GetOneToOneReconciliationDirectDistDataOperationCompleted Is Nothing) Then
                Me.GetOneToOneReconciliationDirectDistDataOperationCompleted = AddressOf Me.OnGetOneToOneReconciliationDirectDistDataOperationCompleted
            End If
            ' The date array is built fresh for each call, so each request carries its own
            ' arguments.
            Me.InvokeAsync("GetOneToOneReconciliationDirectDistData", New Object() {StartDate, EndDate}, Me.GetOneToOneReconciliationDirectDistDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetOneToOneReconciliationDirectDistDataOperationCompleted(ByVal arg As Object)
            ' When no one subscribes to GetOneToOneReconciliationDirectDistDataCompleted, the
            ' finished call's result and error are both discarded.
            If (Not (Me.GetOneToOneReconciliationDirectDistDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive the DataSet and any error through the typed args built from
                ' invokeArgs.
                RaiseEvent GetOneToOneReconciliationDirectDistDataCompleted(Me, New GetOneToOneReconciliationDirectDistDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetMaximumBaseFoodLimit", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetMaximumBaseFoodLimit(ByVal wicStatusCode As String, ByVal ageCategoryId As String, ByVal BFAmount As String, ByVal basefoodcategoryid As String, ByVal postpartumId As Integer) As String
            ' The five values go in the order wicStatusCode, ageCategoryId, BFAmount,
            ' basefoodcategoryid, postpartumId. Only postpartumId is typed as Integer; the other
            ' four, including the amount, travel as text with no parsing or validation here.
            Dim results() As Object = Me.Invoke("GetMaximumBaseFoodLimit", New Object() {wicStatusCode, ageCategoryId, BFAmount, basefoodcategoryid, postpartumId})
            ' The limit comes back as a String and is not converted to a number, so callers must
            ' parse it themselves.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMaximumBaseFoodLimit(ByVal wicStatusCode As String, ByVal ageCategoryId As String, ByVal BFAmount As String, ByVal basefoodcategoryid As String, ByVal postpartumId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Argument order in this array must stay identical to the blocking form, since values
            ' are matched to parameters by position.
            Return Me.BeginInvoke("GetMaximumBaseFoodLimit", New Object() {wicStatusCode, ageCategoryId, BFAmount, basefoodcategoryid, postpartumId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMaximumBaseFoodLimit(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the limit text from element zero, unconverted.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMaximumBaseFoodLimitAsync(ByVal wicStatusCode As String, ByVal ageCategoryId As String, ByVal BFAmount As String, ByVal basefoodcategoryid As String, ByVal postpartumId As Integer)
            ' Passes Nothing as the user state, leaving the other five arguments untouched.
            Me.GetMaximumBaseFoodLimitAsync(wicStatusCode, ageCategoryId, BFAmount, basefoodcategoryid, postpartumId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMaximumBaseFoodLimitAsync(ByVal wicStatusCode As String, ByVal ageCategoryId As String, ByVal BFAmount As String, ByVal basefoodcategoryid As String, ByVal postpartumId As Integer, ByVal userState As Object)
            ' Creates the limit-lookup completion delegate only once per proxy instance.
            If (Me.GetMaximumBaseFoodLimitOperationCompleted Is Nothing) Then
                Me.GetMaximumBaseFoodLimitOperationCompleted = AddressOf Me.OnGetMaximumBaseFoodLimitOperationCompleted
            End If
            ' The integer postpartumId is boxed into the Object array alongside the four strings.
            Me.InvokeAsync("GetMaximumBaseFoodLimit", New Object() {wicStatusCode, ageCategoryId, BFAmount, basefoodcategoryid, postpartumId}, Me.GetMaximumBaseFoodLimitOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMaximumBaseFoodLimitOperationCompleted(ByVal arg As Object)
            ' With no handler on GetMaximumBaseFoodLimitCompleted, the returned limit is never
            ' delivered anywhere.
            If (Not (Me.GetMaximumBaseFoodLimitCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args carry invokeArgs.Results, from which a handler reads the limit
                ' string.
                RaiseEvent GetMaximumBaseFoodLimitCompleted(Me, New GetMaximumBaseFoodLimitCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/TransmitAPLFile", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TransmitAPLFile() As String
            ' New Object(-1) {} declares an array whose upper bound is -1, that is, zero elements,
            ' because this operation takes no parameters; the wrapped request element therefore
            ' has no children.
            Dim results() As Object = Me.Invoke("TransmitAPLFile", New Object(-1) {})
            ' The service's String reply is returned as is; its content is not checked here.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginTransmitAPLFile(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' No arguments to send, so only the callback and asyncState accompany the empty array.
            Return Me.BeginInvoke("TransmitAPLFile", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndTransmitAPLFile(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the transmit request and throws any failure from it before the reply
            ' string is read.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub TransmitAPLFileAsync()
            ' Forwards with Nothing as the user state.
            Me.TransmitAPLFileAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TransmitAPLFileAsync(ByVal userState As Object)
            ' The transmit completion delegate is stored on first use and reused afterwards.
            If (Me.TransmitAPLFileOperationCompleted Is Nothing) Then
                Me.TransmitAPLFileOperationCompleted = AddressOf Me.OnTransmitAPLFileOperationCompleted
            End If
            ' Sends the same empty argument array as the blocking form.
            Me.InvokeAsync("TransmitAPLFile", New Object(-1) {}, Me.TransmitAPLFileOperationCompleted, userState)
        End Sub
        
        Private Sub OnTransmitAPLFileOperationCompleted(ByVal arg As Object)
            ' Result and error are both dropped if TransmitAPLFileCompleted has no subscriber.
            If (Not (Me.TransmitAPLFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The reply string reaches handlers only through the typed args built from
                ' invokeArgs.Results.
                RaiseEvent TransmitAPLFileCompleted(Me, New TransmitAPLFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/TransmitCatSubcatFile", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function TransmitCatSubcatFile() As String
            ' Parameterless like TransmitAPLFile: the zero-length array means the request carries
            ' no argument elements.
            Dim results() As Object = Me.Invoke("TransmitCatSubcatFile", New Object(-1) {})
            ' Element zero is returned directly as the reply text.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginTransmitCatSubcatFile(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form for the category file transmit; finish it with EndTransmitCatSubcatFile.
            Return Me.BeginInvoke("TransmitCatSubcatFile", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndTransmitCatSubcatFile(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same element-zero unpacking as the blocking call.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub TransmitCatSubcatFileAsync()
            ' Supplies Nothing for the user state.
            Me.TransmitCatSubcatFileAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TransmitCatSubcatFileAsync(ByVal userState As Object)
            ' The delegate field is filled only when it is still Nothing.
            If (Me.TransmitCatSubcatFileOperationCompleted Is Nothing) Then
                Me.TransmitCatSubcatFileOperationCompleted = AddressOf Me.OnTransmitCatSubcatFileOperationCompleted
            End If
            ' Completion is reported later through the cached delegate, not through this call's
            ' return.
            Me.InvokeAsync("TransmitCatSubcatFile", New Object(-1) {}, Me.TransmitCatSubcatFileOperationCompleted, userState)
        End Sub
        
        Private Sub OnTransmitCatSubcatFileOperationCompleted(ByVal arg As Object)
            ' Skips building event args when nobody listens to TransmitCatSubcatFileCompleted.
            If (Not (Me.TransmitCatSubcatFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the reply, error, cancel flag and user state into the typed args.
                RaiseEvent TransmitCatSubcatFileCompleted(Me, New TransmitCatSubcatFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/EBTIssuanceGetNewIssuanceID"& _ 
            "", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function EBTIssuanceGetNewIssuanceID(ByVal FISetID As Integer, ByVal MachineName As String) As String
            ' FISetID is sent as an integer and MachineName as text, in that order. The new
            ' issuance ID comes back as a String, not a number.
            Dim results() As Object = Me.Invoke("EBTIssuanceGetNewIssuanceID", New Object() {FISetID, MachineName})
            ' Element zero holds the issuance ID text; CType returns Nothing if that element is
            ' Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginEBTIssuanceGetNewIssuanceID(ByVal FISetID As Integer, ByVal MachineName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two values, in the same order, as the blocking request.
            Return Me.BeginInvoke("EBTIssuanceGetNewIssuanceID", New Object() {FISetID, MachineName}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndEBTIssuanceGetNewIssuanceID(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the issuance ID string from the finished request.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub EBTIssuanceGetNewIssuanceIDAsync(ByVal FISetID As Integer, ByVal MachineName As String)
            ' Forwards with Nothing as the user state.
            Me.EBTIssuanceGetNewIssuanceIDAsync(FISetID, MachineName, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub EBTIssuanceGetNewIssuanceIDAsync(ByVal FISetID As Integer, ByVal MachineName As String, ByVal userState As Object)
            ' The issuance ID completion delegate is created once and then reused.
            If (Me.EBTIssuanceGetNewIssuanceIDOperationCompleted Is Nothing) Then
                Me.EBTIssuanceGetNewIssuanceIDOperationCompleted = AddressOf Me.OnEBTIssuanceGetNewIssuanceIDOperationCompleted
            End If
            ' FISetID is boxed into the array together with MachineName.
            Me.InvokeAsync("EBTIssuanceGetNewIssuanceID", New Object() {FISetID, MachineName}, Me.EBTIssuanceGetNewIssuanceIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnEBTIssuanceGetNewIssuanceIDOperationCompleted(ByVal arg As Object)
            ' Without a handler on EBTIssuanceGetNewIssuanceIDCompleted, the returned ID is lost.
            If (Not (Me.EBTIssuanceGetNewIssuanceIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers read the new ID from the typed args built from invokeArgs.Results.
                RaiseEvent EBTIssuanceGetNewIssuanceIDCompleted(Me, New EBTIssuanceGetNewIssuanceIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/EBTIssuanceFindSentIssuance"& _ 
            "ID", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function EBTIssuanceFindSentIssuanceID(ByVal FISetID As Integer) As String
            ' Only FISetID is sent, as a one-element array; the found ID is returned as text.
            Dim results() As Object = Me.Invoke("EBTIssuanceFindSentIssuanceID", New Object() {FISetID})
            ' Element zero is the ID string, returned without conversion.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginEBTIssuanceFindSentIssuanceID(ByVal FISetID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the single FISetID argument.
            Return Me.BeginInvoke("EBTIssuanceFindSentIssuanceID", New Object() {FISetID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndEBTIssuanceFindSentIssuanceID(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Reads the ID string from the completed request's results.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub EBTIssuanceFindSentIssuanceIDAsync(ByVal FISetID As Integer)
            ' Adds Nothing as the user state.
            Me.EBTIssuanceFindSentIssuanceIDAsync(FISetID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub EBTIssuanceFindSentIssuanceIDAsync(ByVal FISetID As Integer, ByVal userState As Object)
            ' Stores the completion delegate on the first Async call.
            If (Me.EBTIssuanceFindSentIssuanceIDOperationCompleted Is Nothing) Then
                Me.EBTIssuanceFindSentIssuanceIDOperationCompleted = AddressOf Me.OnEBTIssuanceFindSentIssuanceIDOperationCompleted
            End If
            ' The one-element array matches the single parameter of the blocking form.
            Me.InvokeAsync("EBTIssuanceFindSentIssuanceID", New Object() {FISetID}, Me.EBTIssuanceFindSentIssuanceIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnEBTIssuanceFindSentIssuanceIDOperationCompleted(ByVal arg As Object)
            ' No subscriber means the looked-up ID is never delivered.
            If (Not (Me.EBTIssuanceFindSentIssuanceIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Packs the lookup result into the typed event args.
                RaiseEvent EBTIssuanceFindSentIssuanceIDCompleted(Me, New EBTIssuanceFindSentIssuanceIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/EBTIssuanceUpdateEBTIssuan"& _ 
            "ceCrossRef", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Sub EBTIssuanceUpdateEBTIssuanceCrossRef(ByVal FIIssuanceListXML As String, ByVal ebtIssXML As String)
            ' This operation returns nothing, so the array from Invoke is discarded; success shows
            ' only as the absence of an exception. Both XML payloads are sent as plain strings,
            ' and escaping them for the SOAP body is left to XML serialization.
            Me.Invoke("EBTIssuanceUpdateEBTIssuanceCrossRef", New Object() {FIIssuanceListXML, ebtIssXML})
        End Sub
        
        '''<remarks/>
        Public Function BeginEBTIssuanceUpdateEBTIssuanceCrossRef(ByVal FIIssuanceListXML As String, ByVal ebtIssXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two strings, in the same order, as the blocking call.
            Return Me.BeginInvoke("EBTIssuanceUpdateEBTIssuanceCrossRef", New Object() {FIIssuanceListXML, ebtIssXML}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndEBTIssuanceUpdateEBTIssuanceCrossRef(ByVal asyncResult As System.IAsyncResult)
            ' EndInvoke is still required even with no result, both to wait for completion and to
            ' throw any error from the request.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub EBTIssuanceUpdateEBTIssuanceCrossRefAsync(ByVal FIIssuanceListXML As String, ByVal ebtIssXML As String)
            ' Forwards with Nothing as the user state.
            Me.EBTIssuanceUpdateEBTIssuanceCrossRefAsync(FIIssuanceListXML, ebtIssXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub EBTIssuanceUpdateEBTIssuanceCrossRefAsync(ByVal FIIssuanceListXML As String, ByVal ebtIssXML As String, ByVal userState As Object)
            ' The cross-reference completion delegate is created only on first use.
            If (Me.EBTIssuanceUpdateEBTIssuanceCrossRefOperationCompleted Is Nothing) Then
                Me.EBTIssuanceUpdateEBTIssuanceCrossRefOperationCompleted = AddressOf Me.OnEBTIssuanceUpdateEBTIssuanceCrossRefOperationCompleted
            End If
            ' FIIssuanceListXML goes first and ebtIssXML second, matching the blocking form.
            Me.InvokeAsync("EBTIssuanceUpdateEBTIssuanceCrossRef", New Object() {FIIssuanceListXML, ebtIssXML}, Me.EBTIssuanceUpdateEBTIssuanceCrossRefOperationCompleted, userState)
        End Sub
        
        Private Sub OnEBTIssuanceUpdateEBTIssuanceCrossRefOperationCompleted(ByVal arg As Object)
            ' If no handler listens, a failed update goes unreported on this path.
            If (Not (Me.EBTIssuanceUpdateEBTIssuanceCrossRefCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Because the operation has no return value, plain AsyncCompletedEventArgs is
                ' raised with only Error, Cancelled and UserState; invokeArgs.Results is not
                ' passed on.
                RaiseEvent EBTIssuanceUpdateEBTIssuanceCrossRefCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/EBTIssuanceLogAsEBTPending"& _ 
            "", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub EBTIssuanceLogAsEBTPending(ByVal ErrorCode As String, ByVal FIIssuanceListXML As String, ByVal ebtIssXML As String)
            ' ErrorCode is sent first, followed by the two XML strings in the same order as in the
            ' cross-reference update. No value comes back, so only an exception signals failure.
            Me.Invoke("EBTIssuanceLogAsEBTPending", New Object() {ErrorCode, FIIssuanceListXML, ebtIssXML})
        End Sub
        
        '''<remarks/>
        Public Function BeginEBTIssuanceLogAsEBTPending(ByVal ErrorCode As String, ByVal FIIssuanceListXML As String, ByVal ebtIssXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Three-string array in the same order as the blocking form.
            Return Me.BeginInvoke("EBTIssuanceLogAsEBTPending", New Object() {ErrorCode, FIIssuanceListXML, ebtIssXML}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndEBTIssuanceLogAsEBTPending(ByVal asyncResult As System.IAsyncResult)
            ' Waits for the pending-log request and throws if it failed.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub EBTIssuanceLogAsEBTPendingAsync(ByVal ErrorCode As String, ByVal FIIssuanceListXML As String, ByVal ebtIssXML As String)
            ' Forwards all three strings with Nothing as the user state.
            Me.EBTIssuanceLogAsEBTPendingAsync(ErrorCode, FIIssuanceListXML, ebtIssXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub EBTIssuanceLogAsEBTPendingAsync(ByVal ErrorCode As String, ByVal FIIssuanceListXML As String, ByVal ebtIssXML As String, ByVal userState As Object)
            ' The pending-log completion delegate is stored once and reused.
            If (Me.EBTIssuanceLogAsEBTPendingOperationCompleted Is Nothing) Then
                Me.EBTIssuanceLogAsEBTPendingOperationCompleted = AddressOf Me.OnEBTIssuanceLogAsEBTPendingOperationCompleted
            End If
            ' The argument array keeps ErrorCode ahead of both XML strings.
            Me.InvokeAsync("EBTIssuanceLogAsEBTPending", New Object() {ErrorCode, FIIssuanceListXML, ebtIssXML}, Me.EBTIssuanceLogAsEBTPendingOperationCompleted, userState)
        End Sub
        
        Private Sub OnEBTIssuanceLogAsEBTPendingOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the outcome of the pending log is discarded.
            If (Not (Me.EBTIssuanceLogAsEBTPendingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Like the cross-reference update, completion carries no result, only Error,
                ' Cancelled and UserState.
                RaiseEvent EBTIssuanceLogAsEBTPendingCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/EBTIssuanceClearAsEBTPendin"& _ 
            "g", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub EBTIssuanceClearAsEBTPending(ByVal FIIssuanceListXML As String)
            ' Sends only the issuance list XML; like the other void operations, it reports failure
            ' solely by exception.
            Me.Invoke("EBTIssuanceClearAsEBTPending", New Object() {FIIssuanceListXML})
        End Sub
        
        '''<remarks/>
        Public Function BeginEBTIssuanceClearAsEBTPending(ByVal FIIssuanceListXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the single XML string.
            Return Me.BeginInvoke("EBTIssuanceClearAsEBTPending", New Object() {FIIssuanceListXML}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndEBTIssuanceClearAsEBTPending(ByVal asyncResult As System.IAsyncResult)
            ' EndInvoke is needed to wait for completion and to throw any error, even though
            ' nothing is returned.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub EBTIssuanceClearAsEBTPendingAsync(ByVal FIIssuanceListXML As String)
            ' Forwards the XML string with Nothing as the user state.
            Me.EBTIssuanceClearAsEBTPendingAsync(FIIssuanceListXML, Nothing)
        End Sub
        
    End Class
    
End Namespace
