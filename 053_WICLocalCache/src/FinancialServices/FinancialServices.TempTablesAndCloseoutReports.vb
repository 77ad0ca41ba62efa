' Client-side calls to a remote financial SOAP service: agreement and rebate lookups, SQL-text
' table operations, and closeout and reconciliation report data. Every operation is offered three
' ways, all ending in the base SoapHttpClientProtocol: a blocking method over Invoke, a Begin/End
' pair over BeginInvoke and EndInvoke, and an XxxAsync pair over InvokeAsync whose completion
' handler raises an XxxCompleted event. Arguments travel as an object array in the service's
' parameter order, and the first element of the reply array is the operation's return value. Each
' event-based operation keeps one completion delegate in a field that is filled on first use and
' reused by every later call. Option Strict Off permits implicit narrowing and late binding,
' though each conversion in these methods is written out with CType.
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
        ''' Invoke finds this method by the name string it is given and reads these attributes from
        ''' it, so the SOAP action, namespaces, literal use and wrapped style here decide the
        ''' request's shape. The string passed to Invoke below must stay equal to the method name.
        ''' Wrapped style puts the arguments inside one element named after the operation, with one
        ''' child element per parameter name.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/IsAgreementInUse", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsAgreementInUse(ByVal supplierId As Integer) As Boolean
            ' Blocks until the reply arrives; a SOAP fault or transport failure comes out of
            ' Invoke as an exception, so no value is returned in that case.
            Dim results() As Object = Me.Invoke("IsAgreementInUse", New Object() {supplierId})
            ' The reply array holds the return value first; CType of a Nothing element to Boolean
            ' yields False rather than failing, so a missing value reads as False.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking. The callback runs once the reply is in, and
        ''' asyncState comes back as the IAsyncResult's AsyncState so the callback can recover its
        ''' context.
        ''' </summary>
        Public Function BeginIsAgreementInUse(ByVal supplierId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("IsAgreementInUse", New Object() {supplierId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult returned by BeginIsAgreementInUse; EndInvoke waits if the
        ''' call is still running and rethrows any error from the call here, not in the Begin
        ''' method.
        ''' </summary>
        Public Function EndIsAgreementInUse(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Passes no userState, so completion events from overlapping calls made through this
        ''' overload carry Nothing as UserState and cannot be told apart by it.
        ''' </summary>
        Public Overloads Sub IsAgreementInUseAsync(ByVal supplierId As Integer)
            Me.IsAgreementInUseAsync(supplierId, Nothing)
        End Sub
        
        ''' <summary>
        ''' The completion delegate is created only when the field is still Nothing, so every later
        ''' call, overlapping or not, reuses the same delegate instance.
        ''' </summary>
        Public Overloads Sub IsAgreementInUseAsync(ByVal supplierId As Integer, ByVal userState As Object)
            If (Me.IsAgreementInUseOperationCompleted Is Nothing) Then
                Me.IsAgreementInUseOperationCompleted = AddressOf Me.OnIsAgreementInUseOperationCompleted
            End If
            ' InvokeAsync returns at once; when the call ends, the stored delegate receives an
            ' InvokeCompletedEventArgs carrying the results, any error, the cancellation flag and
            ' this userState.
            Me.InvokeAsync("IsAgreementInUse", New Object() {supplierId}, Me.IsAgreementInUseOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the protocol's generic completion argument into the operation's own event; arg is
        ''' the InvokeCompletedEventArgs that InvokeAsync hands to its callback, hence the cast.
        ''' </summary>
        Private Sub OnIsAgreementInUseOperationCompleted(ByVal arg As Object)
            ' IsAgreementInUseCompletedEvent is the backing field Visual Basic generates for the
            ' IsAgreementInUseCompleted event; testing it skips building event args when no
            ' handler is attached.
            If (Not (Me.IsAgreementInUseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error and Cancelled are passed on together, so a failed call reaches
                ' handlers through Error instead of an exception thrown here.
                RaiseEvent IsAgreementInUseCompleted(Me, New IsAgreementInUseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/DeleteRebateAgreementItemRx", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub DeleteRebateAgreementItemRx(ByVal rebateAgreementItemRx As String)
            ' The operation returns nothing, so the array from Invoke is dropped; the string
            ' argument is sent unchanged, and a failure still arrives as an exception.
            Me.Invoke("DeleteRebateAgreementItemRx", New Object() {rebateAgreementItemRx})
        End Sub
        
        ''' <summary>
        ''' The single string is the only request argument; callback and asyncState stay on the
        ''' client and steer completion.
        ''' </summary>
        Public Function BeginDeleteRebateAgreementItemRx(ByVal rebateAgreementItemRx As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteRebateAgreementItemRx", New Object() {rebateAgreementItemRx}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Still needed though nothing is returned: EndInvoke completes the operation and is where
        ''' an error from the call is rethrown.
        ''' </summary>
        Public Sub EndDeleteRebateAgreementItemRx(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub DeleteRebateAgreementItemRxAsync(ByVal rebateAgreementItemRx As String)
            Me.DeleteRebateAgreementItemRxAsync(rebateAgreementItemRx, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy delegate setup as the other XxxAsync methods, with its own field, so
        ''' completions of different operations never share a handler.
        ''' </summary>
        Public Overloads Sub DeleteRebateAgreementItemRxAsync(ByVal rebateAgreementItemRx As String, ByVal userState As Object)
            If (Me.DeleteRebateAgreementItemRxOperationCompleted Is Nothing) Then
                Me.DeleteRebateAgreementItemRxOperationCompleted = AddressOf Me.OnDeleteRebateAgreementItemRxOperationCompleted
            End If
            Me.InvokeAsync("DeleteRebateAgreementItemRx", New Object() {rebateAgreementItemRx}, Me.DeleteRebateAgreementItemRxOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteRebateAgreementItemRxOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteRebateAgreementItemRxCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A void operation has no Results, so the plain AsyncCompletedEventArgs carries
                ' only Error, Cancelled and UserState.
                RaiseEvent DeleteRebateAgreementItemRxCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/GetRebateScheduleInfo", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRebateScheduleInfo(ByVal scheduleId As Integer, ByVal agreementId As Integer, ByVal supplierId As Integer) As String
            ' Array order must match the service's parameters: GetRebateScheduleInfo(5, 12, 3)
            ' sends {5, 12, 3}, serialized as scheduleId 5, agreementId 12, supplierId 3; swapping
            ' two ids sends them under each other's names.
            Dim results() As Object = Me.Invoke("GetRebateScheduleInfo", New Object() {scheduleId, agreementId, supplierId})
            ' CType of a Nothing element to String leaves Nothing, so callers must allow for a
            ' null string as well as an empty one.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetRebateScheduleInfo(ByVal scheduleId As Integer, ByVal agreementId As Integer, ByVal supplierId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The three ids are packed in the same order as in the blocking call; only that array
            ' is sent.
            Return Me.BeginInvoke("GetRebateScheduleInfo", New Object() {scheduleId, agreementId, supplierId}, callback, asyncState)
        End Function
        
        Public Function EndGetRebateScheduleInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same conversion as the blocking form, applied to the array EndInvoke returns.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetRebateScheduleInfoAsync(ByVal scheduleId As Integer, ByVal agreementId As Integer, ByVal supplierId As Integer)
            Me.GetRebateScheduleInfoAsync(scheduleId, agreementId, supplierId, Nothing)
        End Sub
        
        Public Overloads Sub GetRebateScheduleInfoAsync(ByVal scheduleId As Integer, ByVal agreementId As Integer, ByVal supplierId As Integer, ByVal userState As Object)
            If (Me.GetRebateScheduleInfoOperationCompleted Is Nothing) Then
                Me.GetRebateScheduleInfoOperationCompleted = AddressOf Me.OnGetRebateScheduleInfoOperationCompleted
            End If
            ' All overlapping GetRebateScheduleInfoAsync calls share one completion delegate; the
            ' userState each carries is what separates their completions.
            Me.InvokeAsync("GetRebateScheduleInfo", New Object() {scheduleId, agreementId, supplierId}, Me.GetRebateScheduleInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetRebateScheduleInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetRebateScheduleInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed event args receive the raw Results array; the string value is not
                ' converted here.
                RaiseEvent GetRebateScheduleInfoCompleted(Me, New GetRebateScheduleInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/GetDataset", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDataset(ByVal SQLText As String) As Object
            ' The SQL text travels as one string argument, sent unchanged; what is run and what
            ' comes back are decided by the service.
            Dim results() As Object = Me.Invoke("GetDataset", New Object() {SQLText})
            ' Returned without a cast because the declared result type is Object; its runtime type
            ' comes from deserializing the reply, so callers must inspect or convert it
            ' themselves.
            Return results(0)
        End Function
        
        Public Function BeginGetDataset(ByVal SQLText As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetDataset", New Object() {SQLText}, callback, asyncState)
        End Function
        
        Public Function EndGetDataset(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Like the blocking GetDataset, hands back the raw first result with no conversion.
            Return results(0)
        End Function
        
        Public Overloads Sub GetDatasetAsync(ByVal SQLText As String)
            Me.GetDatasetAsync(SQLText, Nothing)
        End Sub
        
        Public Overloads Sub GetDatasetAsync(ByVal SQLText As String, ByVal userState As Object)
            If (Me.GetDatasetOperationCompleted Is Nothing) Then
                Me.GetDatasetOperationCompleted = AddressOf Me.OnGetDatasetOperationCompleted
            End If
            ' The SQL text is captured in the argument array at call time; changing the caller's
            ' variable afterwards does not alter the request.
            Me.InvokeAsync("GetDataset", New Object() {SQLText}, Me.GetDatasetOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDatasetOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDatasetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results passes through untouched, so the event args see the same Object value
                ' the blocking form would return.
                RaiseEvent GetDatasetCompleted(Me, New GetDatasetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/CreateTable", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub CreateTable(ByVal SQLText As String)
            ' CreateTable, InsertDataIntoTable and DropTable share this shape: one SQL string in,
            ' nothing back, so success shows only as the absence of an exception.
            Me.Invoke("CreateTable", New Object() {SQLText})
        End Sub
        
        Public Function BeginCreateTable(ByVal SQLText As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CreateTable", New Object() {SQLText}, callback, asyncState)
        End Function
        
        Public Sub EndCreateTable(ByVal asyncResult As System.IAsyncResult)
            ' EndInvoke is the only place a failed CreateTable started by BeginCreateTable reports
            ' its error.
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub CreateTableAsync(ByVal SQLText As String)
            Me.CreateTableAsync(SQLText, Nothing)
        End Sub
        
        Public Overloads Sub CreateTableAsync(ByVal SQLText As String, ByVal userState As Object)
            If (Me.CreateTableOperationCompleted Is Nothing) Then
                Me.CreateTableOperationCompleted = AddressOf Me.OnCreateTableOperationCompleted
            End If
            ' Completion is reported through CreateTableCompleted with no result, only error and
            ' cancellation state.
            Me.InvokeAsync("CreateTable", New Object() {SQLText}, Me.CreateTableOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateTableOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateTableCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateTableCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/InsertDataIntoTable", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub InsertDataIntoTable(ByVal SQLText As String)
            ' Each blocking call returns only after its reply, so calling CreateTable,
            ' InsertDataIntoTable and DropTable one after another sends each request after the
            ' previous one is answered; the Begin and Async forms start requests without waiting,
            ' so overlapping ones carry no ordering.
            Me.Invoke("InsertDataIntoTable", New Object() {SQLText})
        End Sub
        
        Public Function BeginInsertDataIntoTable(ByVal SQLText As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("InsertDataIntoTable", New Object() {SQLText}, callback, asyncState)
        End Function
        
        Public Sub EndInsertDataIntoTable(ByVal asyncResult As System.IAsyncResult)
            ' Rethrows any error from the insert started by BeginInsertDataIntoTable.
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub InsertDataIntoTableAsync(ByVal SQLText As String)
            Me.InsertDataIntoTableAsync(SQLText, Nothing)
        End Sub
        
        Public Overloads Sub InsertDataIntoTableAsync(ByVal SQLText As String, ByVal userState As Object)
            If (Me.InsertDataIntoTableOperationCompleted Is Nothing) Then
                Me.InsertDataIntoTableOperationCompleted = AddressOf Me.OnInsertDataIntoTableOperationCompleted
            End If
            ' The stored delegate is shared by every pending InsertDataIntoTableAsync call on this
            ' proxy instance.
            Me.InvokeAsync("InsertDataIntoTable", New Object() {SQLText}, Me.InsertDataIntoTableOperationCompleted, userState)
        End Sub
        
        Private Sub OnInsertDataIntoTableOperationCompleted(ByVal arg As Object)
            If (Not (Me.InsertDataIntoTableCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent InsertDataIntoTableCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Here the SOAP method attribute is listed before CompressionSoapExtensionAttribute; the
        ''' order within an attribute list does not change which attributes apply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/DropTable", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Sub DropTable(ByVal SQLText As String)
            ' Same pattern as CreateTable: the SQL string goes out unchanged and the empty reply
            ' is discarded.
            Me.Invoke("DropTable", New Object() {SQLText})
        End Sub
        
        Public Function BeginDropTable(ByVal SQLText As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DropTable", New Object() {SQLText}, callback, asyncState)
        End Function
        
        Public Sub EndDropTable(ByVal asyncResult As System.IAsyncResult)
            ' Completes the drop started by BeginDropTable and surfaces its error, if any.
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub DropTableAsync(ByVal SQLText As String)
            Me.DropTableAsync(SQLText, Nothing)
        End Sub
        
        Public Overloads Sub DropTableAsync(ByVal SQLText As String, ByVal userState As Object)
            If (Me.DropTableOperationCompleted Is Nothing) Then
                Me.DropTableOperationCompleted = AddressOf Me.OnDropTableOperationCompleted
            End If
            ' Completion arrives through DropTableCompleted with no result value.
            Me.InvokeAsync("DropTable", New Object() {SQLText}, Me.DropTableOperationCompleted, userState)
        End Sub
        
        Private Sub OnDropTableOperationCompleted(ByVal arg As Object)
            If (Not (Me.DropTableCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DropTableCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/GetTempTableName", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTempTableName() As String
            ' New Object(-1) {} is an empty array, upper bound -1 giving zero elements, matching
            ' an operation that takes no parameters.
            Dim results() As Object = Me.Invoke("GetTempTableName", New Object(-1) {})
            ' The name comes back as a string; a Nothing reply element stays Nothing after CType.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetTempTableName(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Still passes an empty argument array, since BeginInvoke expects one even when the
            ' operation has no parameters.
            Return Me.BeginInvoke("GetTempTableName", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetTempTableName(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' With no parameters, the only choice between the overloads is whether to pass a
        ''' userState.
        ''' </summary>
        Public Overloads Sub GetTempTableNameAsync()
            Me.GetTempTableNameAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetTempTableNameAsync(ByVal userState As Object)
            If (Me.GetTempTableNameOperationCompleted Is Nothing) Then
                Me.GetTempTableNameOperationCompleted = AddressOf Me.OnGetTempTableNameOperationCompleted
            End If
            ' Same empty argument array as the blocking form; only the completion path differs.
            Me.InvokeAsync("GetTempTableName", New Object(-1) {}, Me.GetTempTableNameOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTempTableNameOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTempTableNameCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args receive the reply array, whose first element is the name string.
                RaiseEvent GetTempTableNameCompleted(Me, New GetTempTableNameCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/GetFoodInstrumentsRedeemed", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFoodInstrumentsRedeemed(ByVal redeemedEarly As Boolean, ByVal participantionDate As String) As String
            ' Both values go in this order; the date travels as text, so its format is whatever
            ' the caller passes, with no parsing here.
            Dim results() As Object = Me.Invoke("GetFoodInstrumentsRedeemed", New Object() {redeemedEarly, participantionDate})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetFoodInstrumentsRedeemed(ByVal redeemedEarly As Boolean, ByVal participantionDate As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Arguments packed in the same order as the blocking call: the Boolean first, then the
            ' date text.
            Return Me.BeginInvoke("GetFoodInstrumentsRedeemed", New Object() {redeemedEarly, participantionDate}, callback, asyncState)
        End Function
        
        Public Function EndGetFoodInstrumentsRedeemed(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' CType converts the first reply element to String; Nothing stays Nothing.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetFoodInstrumentsRedeemedAsync(ByVal redeemedEarly As Boolean, ByVal participantionDate As String)
            Me.GetFoodInstrumentsRedeemedAsync(redeemedEarly, participantionDate, Nothing)
        End Sub
        
        Public Overloads Sub GetFoodInstrumentsRedeemedAsync(ByVal redeemedEarly As Boolean, ByVal participantionDate As String, ByVal userState As Object)
            If (Me.GetFoodInstrumentsRedeemedOperationCompleted Is Nothing) Then
                Me.GetFoodInstrumentsRedeemedOperationCompleted = AddressOf Me.OnGetFoodInstrumentsRedeemedOperationCompleted
            End If
            ' The Boolean is boxed into the argument array alongside the date string before the
            ' request starts.
            Me.InvokeAsync("GetFoodInstrumentsRedeemed", New Object() {redeemedEarly, participantionDate}, Me.GetFoodInstrumentsRedeemedOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFoodInstrumentsRedeemedOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFoodInstrumentsRedeemedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is handed on whole to the typed event args.
                RaiseEvent GetFoodInstrumentsRedeemedCompleted(Me, New GetFoodInstrumentsRedeemedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SOAP action is split over two literals joined with &amp;, which the compiler folds
        ''' into one constant, as attribute arguments require; the joined text must equal the
        ''' service's action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/GetWICCloseoutSummaryReportDa"& _ 
            "ta", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetWICCloseoutSummaryReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedYearMonth As String, ByVal reportHeading As String) As String
            ' invokedFrom is an InvokedFromTypeEnum; the XmlSerializer writes an enum value as its
            ' member's XML name rather than its number.
            Dim results() As Object = Me.Invoke("GetWICCloseoutSummaryReportData", New Object() {invokedFrom, selectedYearMonth, reportHeading})
            ' The report data comes back as one string, taken from the first reply element.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetWICCloseoutSummaryReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedYearMonth As String, ByVal reportHeading As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same three arguments in the same order as the blocking form.
            Return Me.BeginInvoke("GetWICCloseoutSummaryReportData", New Object() {invokedFrom, selectedYearMonth, reportHeading}, callback, asyncState)
        End Function
        
        Public Function EndGetWICCloseoutSummaryReportData(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' EndInvoke rethrows any error from the report call before the conversion runs.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetWICCloseoutSummaryReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedYearMonth As String, ByVal reportHeading As String)
            Me.GetWICCloseoutSummaryReportDataAsync(invokedFrom, selectedYearMonth, reportHeading, Nothing)
        End Sub
        
        Public Overloads Sub GetWICCloseoutSummaryReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedYearMonth As String, ByVal reportHeading As String, ByVal userState As Object)
            If (Me.GetWICCloseoutSummaryReportDataOperationCompleted Is Nothing) Then
                Me.GetWICCloseoutSummaryReportDataOperationCompleted = AddressOf Me.OnGetWICCloseoutSummaryReportDataOperationCompleted
            End If
            ' Arguments are captured in order into the array; the completion delegate was set just
            ' above if this was the first call.
            Me.InvokeAsync("GetWICCloseoutSummaryReportData", New Object() {invokedFrom, selectedYearMonth, reportHeading}, Me.GetWICCloseoutSummaryReportDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetWICCloseoutSummaryReportDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetWICCloseoutSummaryReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed report args receive the raw reply array along with error, cancellation
                ' and userState.
                RaiseEvent GetWICCloseoutSummaryReportDataCompleted(Me, New GetWICCloseoutSummaryReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' As with the summary report, the action is built from two joined literals; the second
        ''' piece is empty, so the action equals the first literal alone.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/GetFIReconciliationExcReportData"& _ 
            "", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetFIReconciliationExcReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedYearMonth As String, ByVal reportHeading As String) As String
            ' Takes the same three arguments in the same order as GetWICCloseoutSummaryReportData
            ' and differs only in the operation name sent.
            Dim results() As Object = Me.Invoke("GetFIReconciliationExcReportData", New Object() {invokedFrom, selectedYearMonth, reportHeading})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetFIReconciliationExcReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedYearMonth As String, ByVal reportHeading As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the reconciliation report call without blocking;
            ' EndGetFIReconciliationExcReportData must be called with the returned IAsyncResult.
            Return Me.BeginInvoke("GetFIReconciliationExcReportData", New Object() {invokedFrom, selectedYearMonth, reportHeading}, callback, asyncState)
        End Function
        
        Public Function EndGetFIReconciliationExcReportData(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts the first reply element to String after EndInvoke has rethrown any call
            ' error.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetFIReconciliationExcReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedYearMonth As String, ByVal reportHeading As String)
            Me.GetFIReconciliationExcReportDataAsync(invokedFrom, selectedYearMonth, reportHeading, Nothing)
        End Sub
        
        Public Overloads Sub GetFIReconciliationExcReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedYearMonth As String, ByVal reportHeading As String, ByVal userState As Object)
            If (Me.GetFIReconciliationExcReportDataOperationCompleted Is Nothing) Then
                Me.GetFIReconciliationExcReportDataOperationCompleted = AddressOf Me.OnGetFIReconciliationExcReportDataOperationCompleted
            End If
            ' Shares one completion delegate across all pending calls of this operation; userState
            ' separates them.
            Me.InvokeAsync("GetFIReconciliationExcReportData", New Object() {invokedFrom, selectedYearMonth, reportHeading}, Me.GetFIReconciliationExcReportDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFIReconciliationExcReportDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFIReconciliationExcReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the typed reconciliation event only when a handler is attached, passing
                ' the reply array unconverted.
                RaiseEvent GetFIReconciliationExcReportDataCompleted(Me, New GetFIReconciliationExcReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
