' Client proxy calls for a set of vendor report web service operations, built on
' SoapHttpClientProtocol and offered in up to three calling styles: blocking through Invoke,
' Begin/End through BeginInvoke and EndInvoke, and event-based through InvokeAsync. Each style
' passes the operation name and an object array of arguments in declaration order. The base class
' matches that name to the method carrying the SoapDocumentMethod attribute, which supplies the
' SOAP action, the namespaces and the wrapped literal message shape. Event-based calls share
' per-operation completion delegates that are created on first use and route results to an
' OnXxxOperationCompleted handler, which raises an operation-specific event.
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
        Public Overloads Sub LoadVendorRankingOfChecksRedeemedAsync(ByVal peerGroupID As Integer, ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal allPeerGroup As Char, ByVal userState As Object)
            ' The completion delegate is created once per proxy instance and then reused, so this
            ' Is Nothing test is only a lazy initializer and adds no allocation on later calls.
            If (Me.LoadVendorRankingOfChecksRedeemedOperationCompleted Is Nothing) Then
                Me.LoadVendorRankingOfChecksRedeemedOperationCompleted = AddressOf Me.OnLoadVendorRankingOfChecksRedeemedOperationCompleted
            End If
            ' Arguments are positional, so peerGroupID, SelectedMonth, SelectedYear and
            ' allPeerGroup must stay in the parameter order of the attributed
            ' LoadVendorRankingOfChecksRedeemed method that the base class finds by this name.
            ' Otherwise values land in the wrong XML elements. The XML serializer writes a Char as
            ' its numeric character code, so 'Y' goes out as 89.
            Me.InvokeAsync("LoadVendorRankingOfChecksRedeemed", New Object() {peerGroupID, SelectedMonth, SelectedYear, allPeerGroup}, Me.LoadVendorRankingOfChecksRedeemedOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' InvokeAsync calls this back through the synchronization context captured when the call
        ''' started, for example the UI thread of a Windows Forms client, so event handlers there
        ''' can update controls directly.
        ''' </summary>
        Private Sub OnLoadVendorRankingOfChecksRedeemedOperationCompleted(ByVal arg As Object)
            ' LoadVendorRankingOfChecksRedeemedCompletedEvent is the delegate field Visual Basic
            ' generates behind the event. It is Nothing while no handler is attached, and in that
            ' case the result, including any error, is dropped without being read.
            If (Not (Me.LoadVendorRankingOfChecksRedeemedCompletedEvent) Is Nothing) Then
                ' The object InvokeAsync hands to this callback is its InvokeCompletedEventArgs,
                ' which holds the raw result array, any exception, the cancelled flag and the
                ' caller's userState.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' All four values pass through unchanged, so a handler should check Error and
                ' Cancelled before reading the typed result from the event args.
                RaiseEvent LoadVendorRankingOfChecksRedeemedCompleted(Me, New LoadVendorRankingOfChecksRedeemedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetHighCostVendorSummaryByVendorRe"& _ 
            "portData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetHighCostVendorSummaryByVendorReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer) As String
            ' Invoke looks up this method by the name string and reads its attributes. The request
            ' body is a wrapped literal element named after the method in the VendorServices
            ' namespace, with one child per parameter named exactly as declared. The enum is
            ' written by member name. Renaming a parameter or reordering this array changes what
            ' the service receives.
            Dim results() As Object = Me.Invoke("GetHighCostVendorSummaryByVendorReportData", New Object() {invokedFrom, selectedMonth, selectedYear})
            ' The operation has a single return value, so the deserialized string sits in
            ' results(0). Invoke throws instead of returning when the service answers with a SOAP
            ' fault or the HTTP request fails.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetHighCostVendorSummaryByVendorReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same request without blocking. The callback is not marshaled to the
            ' caller's thread, and asyncState rides along on the returned IAsyncResult so the
            ' callback can recover its context.
            Return Me.BeginInvoke("GetHighCostVendorSummaryByVendorReportData", New Object() {invokedFrom, selectedMonth, selectedYear}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetHighCostVendorSummaryByVendorReportData(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call has not finished and rethrows any failure here, not in
            ' the callback. asyncResult must be the value returned by
            ' BeginGetHighCostVendorSummaryByVendorReportData on this same instance.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetHighCostVendorSummaryByVendorReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer)
            ' Forwards to the four-argument overload with Nothing as userState, so the handler
            ' sees UserState as Nothing and cannot tell concurrent calls apart by it.
            Me.GetHighCostVendorSummaryByVendorReportDataAsync(invokedFrom, selectedMonth, selectedYear, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetHighCostVendorSummaryByVendorReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal userState As Object)
            ' Each operation keeps its own completion field, so wiring this delegate has no effect
            ' on the other reports' events.
            If (Me.GetHighCostVendorSummaryByVendorReportDataOperationCompleted Is Nothing) Then
                Me.GetHighCostVendorSummaryByVendorReportDataOperationCompleted = AddressOf Me.OnGetHighCostVendorSummaryByVendorReportDataOperationCompleted
            End If
            ' A non-null userState is the key that CancelAsync uses to cancel this particular
            ' call, so give each outstanding call a distinct state object when calls overlap.
            Me.InvokeAsync("GetHighCostVendorSummaryByVendorReportData", New Object() {invokedFrom, selectedMonth, selectedYear}, Me.GetHighCostVendorSummaryByVendorReportDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This handler mirrors the one for LoadVendorRankingOfChecksRedeemed, but it builds
        ''' GetHighCostVendorSummaryByVendorReportDataCompletedEventArgs, whose result is the report
        ''' string.
        ''' </summary>
        Private Sub OnGetHighCostVendorSummaryByVendorReportDataOperationCompleted(ByVal arg As Object)
            ' If no handler is subscribed, the completed call is discarded here.
            If (Not (Me.GetHighCostVendorSummaryByVendorReportDataCompletedEvent) Is Nothing) Then
                ' The cast relies on InvokeAsync always passing its InvokeCompletedEventArgs to
                ' this callback.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState pass through as received, so error
                ' handling falls to the subscriber.
                RaiseEvent GetHighCostVendorSummaryByVendorReportDataCompleted(Me, New GetHighCostVendorSummaryByVendorReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetFoodDistributionItemsPricesRepo"& _
            "rtData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetFoodDistributionItemsPricesReportData() As String
            ' New Object(-1) {} declares an array with upper bound -1, which means zero elements.
            ' That matches an operation with no parameters, so the request body is an empty
            ' wrapper element named after the method.
            Dim results() As Object = Me.Invoke("GetFoodDistributionItemsPricesReportData", New Object(-1) {})
            ' Even with no inputs, the reply wraps one return value, read from index 0 and
            ' converted to String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFoodDistributionItemsPricesReportData(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Takes the same empty argument array as the blocking call; callback and asyncState
            ' are its only inputs.
            Return Me.BeginInvoke("GetFoodDistributionItemsPricesReportData", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFoodDistributionItemsPricesReportData(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke must receive the IAsyncResult from the matching Begin call on this
            ' instance; it blocks until completion and rethrows any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The report string is the single result element.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFoodDistributionItemsPricesReportDataAsync()
            ' Shorthand overload with no userState, which leaves the completed event's UserState
            ' as Nothing.
            Me.GetFoodDistributionItemsPricesReportDataAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFoodDistributionItemsPricesReportDataAsync(ByVal userState As Object)
            ' The delegate is created on first use and cached in the operation's own field.
            If (Me.GetFoodDistributionItemsPricesReportDataOperationCompleted Is Nothing) Then
                Me.GetFoodDistributionItemsPricesReportDataOperationCompleted = AddressOf Me.OnGetFoodDistributionItemsPricesReportDataOperationCompleted
            End If
            ' Same empty argument array as the blocking form; the delegate and userState decide
            ' how completion is reported.
            Me.InvokeAsync("GetFoodDistributionItemsPricesReportData", New Object(-1) {}, Me.GetFoodDistributionItemsPricesReportDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs on the context captured by InvokeAsync and converts the generic completion args
        ''' into this operation's typed event args.
        ''' </summary>
        Private Sub OnGetFoodDistributionItemsPricesReportDataOperationCompleted(ByVal arg As Object)
            ' Skips all work when nothing listens to
            ' GetFoodDistributionItemsPricesReportDataCompleted.
            If (Not (Me.GetFoodDistributionItemsPricesReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled reach the subscriber unchanged; reading the result after a
                ' failure is the subscriber's concern.
                RaiseEvent GetFoodDistributionItemsPricesReportDataCompleted(Me, New GetFoodDistributionItemsPricesReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorErrorAnalysisReportData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetVendorErrorAnalysisReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer) As String
            ' The three values go out in declaration order as invokedFrom, selectedMonth and
            ' selectedYear. The proxy does no range check, so a month of 13 or a year of 0 reaches
            ' the service unchanged.
            Dim results() As Object = Me.Invoke("GetVendorErrorAnalysisReportData", New Object() {invokedFrom, selectedMonth, selectedYear})
            ' One return value, taken from index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetVendorErrorAnalysisReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The non-blocking start of the same request, with the same argument array, so both
            ' paths send identical messages.
            Return Me.BeginInvoke("GetVendorErrorAnalysisReportData", New Object() {invokedFrom, selectedMonth, selectedYear}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVendorErrorAnalysisReportData(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the call from BeginGetVendorErrorAnalysisReportData; any exception from
            ' the request surfaces here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVendorErrorAnalysisReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer)
            ' Forwards with Nothing as userState.
            Me.GetVendorErrorAnalysisReportDataAsync(invokedFrom, selectedMonth, selectedYear, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVendorErrorAnalysisReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal userState As Object)
            ' Lazily creates the completion delegate for this operation alone.
            If (Me.GetVendorErrorAnalysisReportDataOperationCompleted Is Nothing) Then
                Me.GetVendorErrorAnalysisReportDataOperationCompleted = AddressOf Me.OnGetVendorErrorAnalysisReportDataOperationCompleted
            End If
            ' The argument order must match the blocking method's parameters, because Invoke and
            ' InvokeAsync serialize against that method's signature.
            Me.InvokeAsync("GetVendorErrorAnalysisReportData", New Object() {invokedFrom, selectedMonth, selectedYear}, Me.GetVendorErrorAnalysisReportDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetVendorErrorAnalysisReportDataCompleted on the captured context once the call
        ''' finishes.
        ''' </summary>
        Private Sub OnGetVendorErrorAnalysisReportDataOperationCompleted(ByVal arg As Object)
            ' Without subscribers the completion is dropped here.
            If (Not (Me.GetVendorErrorAnalysisReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed event args wrap the raw result array together with error, cancel and
                ' state information.
                RaiseEvent GetVendorErrorAnalysisReportDataCompleted(Me, New GetVendorErrorAnalysisReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetSmallVolumeVendorReportData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetSmallVolumeVendorReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer) As String
            ' Sends invokedFrom, selectedMonth and selectedYear as child elements of the wrapped
            ' request, in that order.
            Dim results() As Object = Me.Invoke("GetSmallVolumeVendorReportData", New Object() {invokedFrom, selectedMonth, selectedYear})
            ' The string result is read from results(0).
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetSmallVolumeVendorReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the request asynchronously; keep this argument list in step with the blocking
            ' method if parameters change.
            Return Me.BeginInvoke("GetSmallVolumeVendorReportData", New Object() {invokedFrom, selectedMonth, selectedYear}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetSmallVolumeVendorReportData(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the call from the matching Begin method finishes, then returns its
            ' string or rethrows its failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetSmallVolumeVendorReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer)
            ' Same call without a userState object.
            Me.GetSmallVolumeVendorReportDataAsync(invokedFrom, selectedMonth, selectedYear, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetSmallVolumeVendorReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal userState As Object)
            ' The completion field is created once and then shared by every later
            ' GetSmallVolumeVendorReportDataAsync call on this instance.
            If (Me.GetSmallVolumeVendorReportDataOperationCompleted Is Nothing) Then
                Me.GetSmallVolumeVendorReportDataOperationCompleted = AddressOf Me.OnGetSmallVolumeVendorReportDataOperationCompleted
            End If
            ' The call runs in the background. Completion reaches
            ' OnGetSmallVolumeVendorReportDataOperationCompleted through the cached delegate.
            Me.InvokeAsync("GetSmallVolumeVendorReportData", New Object() {invokedFrom, selectedMonth, selectedYear}, Me.GetSmallVolumeVendorReportDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the generic completion into the GetSmallVolumeVendorReportDataCompleted event.
        ''' </summary>
        Private Sub OnGetSmallVolumeVendorReportDataOperationCompleted(ByVal arg As Object)
            ' No event is raised, and no args are built, when no handler is attached.
            If (Not (Me.GetSmallVolumeVendorReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState are forwarded as received.
                RaiseEvent GetSmallVolumeVendorReportDataCompleted(Me, New GetSmallVolumeVendorReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetEstablishVendorPeerGroupsRepor"& _
            "tData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetEstablishVendorPeerGroupsReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal FIType As String, ByVal selectedMonth As Integer, ByVal selectedYear As Integer) As String
            ' This report takes four arguments. FIType sits second, between invokedFrom and
            ' selectedMonth, so that it matches the declared parameter order and the element names
            ' the service expects.
            Dim results() As Object = Me.Invoke("GetEstablishVendorPeerGroupsReportData", New Object() {invokedFrom, FIType, selectedMonth, selectedYear})
            ' The single return value is read from index 0 as a String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetEstablishVendorPeerGroupsReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal FIType As String, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same four-element array as the blocking call, with FIType in second place.
            Return Me.BeginInvoke("GetEstablishVendorPeerGroupsReportData", New Object() {invokedFrom, FIType, selectedMonth, selectedYear}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetEstablishVendorPeerGroupsReportData(ByVal asyncResult As System.IAsyncResult) As String
            ' asyncResult must come from BeginGetEstablishVendorPeerGroupsReportData on this
            ' instance; failures are rethrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetEstablishVendorPeerGroupsReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal FIType As String, ByVal selectedMonth As Integer, ByVal selectedYear As Integer)
            ' Forwards all four report arguments with Nothing as userState.
            Me.GetEstablishVendorPeerGroupsReportDataAsync(invokedFrom, FIType, selectedMonth, selectedYear, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetEstablishVendorPeerGroupsReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal FIType As String, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal userState As Object)
            ' Lazily wires this operation's own completion delegate.
            If (Me.GetEstablishVendorPeerGroupsReportDataOperationCompleted Is Nothing) Then
                Me.GetEstablishVendorPeerGroupsReportDataOperationCompleted = AddressOf Me.OnGetEstablishVendorPeerGroupsReportDataOperationCompleted
            End If
            ' Argument order here must track the blocking method's signature, with FIType second.
            Me.InvokeAsync("GetEstablishVendorPeerGroupsReportData", New Object() {invokedFrom, FIType, selectedMonth, selectedYear}, Me.GetEstablishVendorPeerGroupsReportDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the peer groups request finishes and raises
        ''' GetEstablishVendorPeerGroupsReportDataCompleted.
        ''' </summary>
        Private Sub OnGetEstablishVendorPeerGroupsReportDataOperationCompleted(ByVal arg As Object)
            ' Drops the completion when no handler is attached.
            If (Not (Me.GetEstablishVendorPeerGroupsReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw result array and status flags are wrapped in typed args for the
                ' subscriber.
                RaiseEvent GetEstablishVendorPeerGroupsReportDataCompleted(Me, New GetEstablishVendorPeerGroupsReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorSummaryByPeerReportData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetVendorSummaryByPeerReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal vendorId As String) As String
            ' vendorId goes last, after the month and year, matching the declared parameters. It
            ' is sent as the string it is given, with no checking in this proxy.
            Dim results() As Object = Me.Invoke("GetVendorSummaryByPeerReportData", New Object() {invokedFrom, selectedMonth, selectedYear, vendorId})
            ' Reads the report string from the first result slot.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetVendorSummaryByPeerReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal vendorId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous start with the same four arguments in the same order.
            Return Me.BeginInvoke("GetVendorSummaryByPeerReportData", New Object() {invokedFrom, selectedMonth, selectedYear, vendorId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVendorSummaryByPeerReportData(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the call begun by BeginGetVendorSummaryByPeerReportData and returns its
            ' string or rethrows its error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVendorSummaryByPeerReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal vendorId As String)
            ' Passes through to the five-argument overload with Nothing as userState.
            Me.GetVendorSummaryByPeerReportDataAsync(invokedFrom, selectedMonth, selectedYear, vendorId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVendorSummaryByPeerReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal vendorId As String, ByVal userState As Object)
            ' The delegate is created once and kept in this operation's field.
            If (Me.GetVendorSummaryByPeerReportDataOperationCompleted Is Nothing) Then
                Me.GetVendorSummaryByPeerReportDataOperationCompleted = AddressOf Me.OnGetVendorSummaryByPeerReportDataOperationCompleted
            End If
            ' vendorId stays in fourth place, matching the blocking method used for serialization.
            Me.InvokeAsync("GetVendorSummaryByPeerReportData", New Object() {invokedFrom, selectedMonth, selectedYear, vendorId}, Me.GetVendorSummaryByPeerReportDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetVendorSummaryByPeerReportDataCompleted on the captured context after the call
        ''' ends.
        ''' </summary>
        Private Sub OnGetVendorSummaryByPeerReportDataOperationCompleted(ByVal arg As Object)
            ' Nothing is raised when the event has no subscribers.
            If (Not (Me.GetVendorSummaryByPeerReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes results, error, cancel flag and userState through unchanged.
                RaiseEvent GetVendorSummaryByPeerReportDataCompleted(Me, New GetVendorSummaryByPeerReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetOverchargesReportData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetOverchargesReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer) As String
            ' Sends the three standard report arguments in declared order; the overcharges report
            ' string comes back as the single result.
            Dim results() As Object = Me.Invoke("GetOverchargesReportData", New Object() {invokedFrom, selectedMonth, selectedYear})
            ' results(0) holds the returned string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetOverchargesReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of the same request.
            Return Me.BeginInvoke("GetOverchargesReportData", New Object() {invokedFrom, selectedMonth, selectedYear}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetOverchargesReportData(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for and returns the result of the matching Begin call, rethrowing any failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetOverchargesReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer)
            ' Forwards with Nothing as userState.
            Me.GetOverchargesReportDataAsync(invokedFrom, selectedMonth, selectedYear, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetOverchargesReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal userState As Object)
            ' Creates the completion delegate on first use only.
            If (Me.GetOverchargesReportDataOperationCompleted Is Nothing) Then
                Me.GetOverchargesReportDataOperationCompleted = AddressOf Me.OnGetOverchargesReportDataOperationCompleted
            End If
            ' The cached delegate routes completion to
            ' OnGetOverchargesReportDataOperationCompleted.
            Me.InvokeAsync("GetOverchargesReportData", New Object() {invokedFrom, selectedMonth, selectedYear}, Me.GetOverchargesReportDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the generic completion into the GetOverchargesReportDataCompleted event.
        ''' </summary>
        Private Sub OnGetOverchargesReportDataOperationCompleted(ByVal arg As Object)
            ' Skips raising when no handler is attached.
            If (Not (Me.GetOverchargesReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers receive the error and cancel status alongside the result.
                RaiseEvent GetOverchargesReportDataCompleted(Me, New GetOverchargesReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/VendorsWithNoActivityReportData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function VendorsWithNoActivityReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal BeginDate As Date, ByVal EndDate As Date, ByVal userName As String) As String
            ' This report takes a date range and a user name instead of a month and year.
            ' BeginDate and EndDate are written as xsd:dateTime values, whose DateTimeKind decides
            ' whether an offset is written, and the proxy does not check that BeginDate precedes
            ' EndDate.
            Dim results() As Object = Me.Invoke("VendorsWithNoActivityReportData", New Object() {invokedFrom, BeginDate, EndDate, userName})
            ' The report string comes back as the single result.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginVendorsWithNoActivityReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal BeginDate As Date, ByVal EndDate As Date, ByVal userName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same four arguments in the same order as the blocking call.
            Return Me.BeginInvoke("VendorsWithNoActivityReportData", New Object() {invokedFrom, BeginDate, EndDate, userName}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndVendorsWithNoActivityReportData(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the matching BeginVendorsWithNoActivityReportData call and rethrows any
            ' error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub VendorsWithNoActivityReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal BeginDate As Date, ByVal EndDate As Date, ByVal userName As String)
            ' Forwards the date range and user name with Nothing as userState.
            Me.VendorsWithNoActivityReportDataAsync(invokedFrom, BeginDate, EndDate, userName, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub VendorsWithNoActivityReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal BeginDate As Date, ByVal EndDate As Date, ByVal userName As String, ByVal userState As Object)
            ' The delegate is lazily created and kept for reuse.
            If (Me.VendorsWithNoActivityReportDataOperationCompleted Is Nothing) Then
                Me.VendorsWithNoActivityReportDataOperationCompleted = AddressOf Me.OnVendorsWithNoActivityReportDataOperationCompleted
            End If
            ' The order BeginDate, EndDate, userName must follow the blocking method's parameters,
            ' since that method's signature drives serialization.
            Me.InvokeAsync("VendorsWithNoActivityReportData", New Object() {invokedFrom, BeginDate, EndDate, userName}, Me.VendorsWithNoActivityReportDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises VendorsWithNoActivityReportDataCompleted when the request finishes.
        ''' </summary>
        Private Sub OnVendorsWithNoActivityReportDataOperationCompleted(ByVal arg As Object)
            ' Drops the completion when nothing is subscribed.
            If (Not (Me.VendorsWithNoActivityReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState reach the handler as received.
                RaiseEvent VendorsWithNoActivityReportDataCompleted(Me, New VendorsWithNoActivityReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetFIRedeemed5DollarMaxReportData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFIRedeemed5DollarMaxReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer) As String
            ' The order in which the attributes are listed has no effect, so this method gets the
            ' same SOAP action, namespace and wrapped literal settings as the others. It sends the
            ' same three report arguments.
            Dim results() As Object = Me.Invoke("GetFIRedeemed5DollarMaxReportData", New Object() {invokedFrom, selectedMonth, selectedYear})
            ' The report string is read from results(0).
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
