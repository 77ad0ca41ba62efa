' Gives the rest of the program a typed SOAP client for a breastfeeding web service, with a
' blocking call, a Begin/End pair and an event-based Async form for each remote operation. Every
' form passes the operation name and a positional argument array to the SoapHttpClientProtocol
' base class, which builds the request, sends it and returns the response values as an object
' array; the first element is cast to the String that every operation here returns. The Async
' forms each use one cached completion delegate per operation, and the private handler behind it
' raises the matching Completed event only when something has subscribed. The constructor, the Url
' setter and the UseDefaultCredentials setter share one flag that decides whether moving the
' client off a local development host may switch default credentials back off.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports WIC.LocalCache.BreastfeedingServices

Namespace BreastfeedingServices
    
    ''' <summary>
    ''' The binding name ties every SoapDocumentMethod below to one SOAP binding of the service,
    ''' DebuggerStepThrough makes the debugger step over these members instead of into them, and the
    ''' "code" designer category stops the designer from opening the class as a visual component.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="BreastfeedingServicesSoap", [Namespace]:="http://localhost/Wic.Services/BreastfeedingServices")>  _
    Public Class BreastfeedingServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion delegate for GetPeerCounselorReferralDataAsync; it stays Nothing until the
        ''' first Async call, which creates it once, and every later call reuses the same instance
        ''' instead of building a new delegate.
        ''' </summary>
        Private GetPeerCounselorReferralDataOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Lazily created completion delegate for GetBFCounselorsAsync, reused across calls in the
        ''' same way.
        ''' </summary>
        Private GetBFCounselorsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Lazily created completion delegate for SaveBFCounselorAsync.
        ''' </summary>
        Private SaveBFCounselorOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Lazily created completion delegate for GetBFCounselorContactHistoryAsync.
        ''' </summary>
        Private GetBFCounselorContactHistoryOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Lazily created completion delegate for SaveBFCounselorContactAsync.
        ''' </summary>
        Private SaveBFCounselorContactOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Lazily created completion delegate for GetBFSummaryReportItemsAsync.
        ''' </summary>
        Private GetBFSummaryReportItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Lazily created completion delegate for GetBFCounselorReferralsAsync.
        ''' </summary>
        Private GetBFCounselorReferralsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Lazily created completion delegate for LoadBreastPumpIssuanceAsync.
        ''' </summary>
        Private LoadBreastPumpIssuanceOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Lazily created completion delegate for GetBFSupplyIssueListItemsAsync.
        ''' </summary>
        Private GetBFSupplyIssueListItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Lazily created completion delegate for GetBreastpumpIssueListItemsAsync.
        ''' </summary>
        Private GetBreastpumpIssueListItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Lazily created completion delegate for GetBreastpumpIssueToBFCounselorsListItemsAsync.
        ''' </summary>
        Private GetBreastpumpIssueToBFCounselorsListItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Lazily created completion delegate for GetBreastpumpLoanedLocationsAsync.
        ''' </summary>
        Private GetBreastpumpLoanedLocationsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Lazily created completion delegate for
        ''' GetBreastpumpReturnedToManufacturerListItemsAsync.
        ''' </summary>
        Private GetBreastpumpReturnedToManufacturerListItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while default credentials are on because the constructor turned them on for a
        ''' local development host; True after any caller assignment to UseDefaultCredentials
        ''' through this class, or when the starting address is not such a host. The Url setter
        ''' reads it to decide whether it may undo the automatic choice.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            ' The base constructor runs first so the inherited protocol state exists before the
            ' address and credentials are assigned below.
            MyBase.New
            ' This goes through the shadowed Url setter, so the credential check runs even here.
            ' The default address names no port, so System.Uri reports the scheme's default port
            ' 80, which is below 1024, and the test on the next line comes out False.
            Me.Url = "http://localhost/Wic.Services/BreastfeedingServices.asmx"
            ' True only for host localhost with a port of 1024 or higher, for example localhost on
            ' port 8080; the default address set just above does not qualify.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Assigning through the shadowed property also sets the flag to True, so the next
                ' line must come after this one to mark the choice as automatic; with the order
                ' swapped, a later move to a remote address could never drop these credentials.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Any other starting address counts as an explicit choice, so the Url setter will
                ' never change UseDefaultCredentials on its own.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides the base Url only for references typed as this class; code that holds the
        ''' object as SoapHttpClientProtocol or another base type writes the base Url directly and
        ''' skips the credential check below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three must hold: the current address is a local development host,
                ' credentials were turned on automatically, and the new address is not local.
                ' Example: moving from localhost port 8080 to a remote server turns default
                ' credentials off; moving from localhost port 8080 to localhost port 9000 leaves
                ' them on. AndAlso stops early, so the new value is parsed as a Uri only when the
                ' first two hold, and only then can a malformed value throw before anything is
                ' assigned.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' The base property is written directly so the flag stays False; going through
                    ' Me.UseDefaultCredentials would mark the setting as explicit.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The address is stored only after the check, because the check needs the old
                ' value still in MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows has the same reach as for Url: assignments made through a base-typed reference
        ''' change the base value but leave the flag below untouched.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The value is stored first; both True and False are accepted as given.
                MyBase.UseDefaultCredentials = value
                ' Any assignment, True or False, marks the choice as explicit, so from then on the
                ' Url setter never overrides it.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event GetPeerCounselorReferralDataCompleted As GetPeerCounselorReferralDataCompletedEventHandler
        
        '''<remarks/>
        Public Event GetBFCounselorsCompleted As GetBFCounselorsCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveBFCounselorCompleted As SaveBFCounselorCompletedEventHandler
        
        '''<remarks/>
        Public Event GetBFCounselorContactHistoryCompleted As GetBFCounselorContactHistoryCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveBFCounselorContactCompleted As SaveBFCounselorContactCompletedEventHandler
        
        '''<remarks/>
        Public Event GetBFSummaryReportItemsCompleted As GetBFSummaryReportItemsCompletedEventHandler
        
        '''<remarks/>
        Public Event GetBFCounselorReferralsCompleted As GetBFCounselorReferralsCompletedEventHandler
        
        '''<remarks/>
        Public Event LoadBreastPumpIssuanceCompleted As LoadBreastPumpIssuanceCompletedEventHandler
        
        '''<remarks/>
        Public Event GetBFSupplyIssueListItemsCompleted As GetBFSupplyIssueListItemsCompletedEventHandler
        
        '''<remarks/>
        Public Event GetBreastpumpIssueListItemsCompleted As GetBreastpumpIssueListItemsCompletedEventHandler
        
        '''<remarks/>
        Public Event GetBreastpumpIssueToBFCounselorsListItemsCompleted As GetBreastpumpIssueToBFCounselorsListItemsCompletedEventHandler
        
        '''<remarks/>
        Public Event GetBreastpumpLoanedLocationsCompleted As GetBreastpumpLoanedLocationsCompletedEventHandler
        
        '''<remarks/>
        Public Event GetBreastpumpReturnedToManufacturerListItemsCompleted As GetBreastpumpReturnedToManufacturerListItemsCompletedEventHandler
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/BreastfeedingServices/GetPeerCounselorReferralData", RequestNamespace:="http://localhost/Wic.Services/BreastfeedingServices", ResponseNamespace:="http://localhost/Wic.Services/BreastfeedingServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPeerCounselorReferralData(ByVal AgencyID As String, ByVal ClinicIDs As String, ByVal FromDate As Date, ByVal ToDate As Date, ByVal ReportBy As StateOfficeReportEnum, ByVal ContactReportType As PeerCounselorContactReportTypeEnum) As String
            ' Invoke finds this method's SOAP settings by the name given, serializes the array
            ' elements by position onto the method's parameters, sends the request and blocks
            ' until the reply arrives; a SOAP fault or transport failure surfaces as an exception
            ' here. Because of the Wrapped style each argument becomes a child of one element
            ' named after the operation, so the array must keep the order AgencyID, ClinicIDs,
            ' FromDate, ToDate, ReportBy, ContactReportType.
            Dim results() As Object = Me.Invoke("GetPeerCounselorReferralData", New Object() {AgencyID, ClinicIDs, FromDate, ToDate, ReportBy, ContactReportType})
            ' Element 0 of the results holds the return value; the method has no ByRef parameters,
            ' so nothing else follows it. If the reply carries no value, CType turns Nothing into
            ' a Nothing String rather than failing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetPeerCounselorReferralData(ByVal AgencyID As String, ByVal ClinicIDs As String, ByVal FromDate As Date, ByVal ToDate As Date, ByVal ReportBy As StateOfficeReportEnum, ByVal ContactReportType As PeerCounselorContactReportTypeEnum, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking; the callback runs when it finishes,
            ' asyncState comes back through IAsyncResult.AsyncState, and the reply can only be
            ' read by passing the returned IAsyncResult to EndGetPeerCounselorReferralData.
            Return Me.BeginInvoke("GetPeerCounselorReferralData", New Object() {AgencyID, ClinicIDs, FromDate, ToDate, ReportBy, ContactReportType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetPeerCounselorReferralData(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call has not finished and rethrows any failure from it, so
            ' errors of a Begin call appear here rather than in the callback.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetPeerCounselorReferralDataAsync(ByVal AgencyID As String, ByVal ClinicIDs As String, ByVal FromDate As Date, ByVal ToDate As Date, ByVal ReportBy As StateOfficeReportEnum, ByVal ContactReportType As PeerCounselorContactReportTypeEnum)
            ' Passes Nothing as the user state, so this call cannot be singled out later by
            ' CancelAsync.
            Me.GetPeerCounselorReferralDataAsync(AgencyID, ClinicIDs, FromDate, ToDate, ReportBy, ContactReportType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetPeerCounselorReferralDataAsync(ByVal AgencyID As String, ByVal ClinicIDs As String, ByVal FromDate As Date, ByVal ToDate As Date, ByVal ReportBy As StateOfficeReportEnum, ByVal ContactReportType As PeerCounselorContactReportTypeEnum, ByVal userState As Object)
            ' The delegate is created on the first Async call only; later calls find it set and
            ' skip the allocation.
            If (Me.GetPeerCounselorReferralDataOperationCompleted Is Nothing) Then
                ' Points the delegate at the private handler below, which turns the base class's
                ' generic completion into this operation's event.
                Me.GetPeerCounselorReferralDataOperationCompleted = AddressOf Me.OnGetPeerCounselorReferralDataOperationCompleted
            End If
            ' InvokeAsync returns at once; when the call ends, the base class posts the delegate
            ' to the synchronization context captured at this point, so a caller on a UI thread
            ' gets the Completed event back on that thread.
            Me.InvokeAsync("GetPeerCounselorReferralData", New Object() {AgencyID, ClinicIDs, FromDate, ToDate, ReportBy, ContactReportType}, Me.GetPeerCounselorReferralDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per finished Async call; it receives whatever the base class passed to the
        ''' cached delegate.
        ''' </summary>
        Private Sub OnGetPeerCounselorReferralDataOperationCompleted(ByVal arg As Object)
            ' GetPeerCounselorReferralDataCompletedEvent is the hidden field Visual Basic keeps
            ' for the event; Nothing means no handler is attached, and then the result, including
            ' any error, is discarded without notice.
            If (Not (Me.GetPeerCounselorReferralDataCompletedEvent) Is Nothing) Then
                ' The base class hands its completion data over as a plain Object, so it is cast
                ' back to InvokeCompletedEventArgs to reach the results and status.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw results array, error, cancel flag and user state are copied into the
                ' operation's own event arguments type, so subscribers never touch the untyped
                ' base arguments.
                RaiseEvent GetPeerCounselorReferralDataCompleted(Me, New GetPeerCounselorReferralDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/BreastfeedingServices/GetBFCounselors", RequestNamespace:="http://localhost/Wic.Services/BreastfeedingServices", ResponseNamespace:="http://localhost/Wic.Services/BreastfeedingServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetBFCounselors() As String
            ' New Object(-1) {} is an empty array with upper bound -1, so the request carries only
            ' the wrapper element and no parameters.
            Dim results() As Object = Me.Invoke("GetBFCounselors", New Object(-1) {})
            ' The single return value comes back in element 0 and is cast to String as in every
            ' other operation.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetBFCounselors(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same empty argument list for the non-blocking form; the IAsyncResult returned must
            ' later go to EndGetBFCounselors.
            Return Me.BeginInvoke("GetBFCounselors", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetBFCounselors(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the call started by BeginGetBFCounselors is done and rethrows any error
            ' it hit.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetBFCounselorsAsync()
            ' Forwards with a Nothing user state, so this call cannot be cancelled on its own.
            Me.GetBFCounselorsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetBFCounselorsAsync(ByVal userState As Object)
            ' Creates the shared completion delegate on first use only.
            If (Me.GetBFCounselorsOperationCompleted Is Nothing) Then
                ' Binds the delegate to OnGetBFCounselorsOperationCompleted.
                Me.GetBFCounselorsOperationCompleted = AddressOf Me.OnGetBFCounselorsOperationCompleted
            End If
            ' Returns immediately; the outcome arrives only through the GetBFCounselorsCompleted
            ' event.
            Me.InvokeAsync("GetBFCounselors", New Object(-1) {}, Me.GetBFCounselorsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for GetBFCounselorsAsync, posted back by the base class.
        ''' </summary>
        Private Sub OnGetBFCounselorsOperationCompleted(ByVal arg As Object)
            ' With no subscriber on GetBFCounselorsCompleted the reply and any error are dropped.
            If (Not (Me.GetBFCounselorsCompletedEvent) Is Nothing) Then
                ' Casts the base class's completion payload back to its known type.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps results, error, cancel flag and user state in the operation's own event
                ' arguments.
                RaiseEvent GetBFCounselorsCompleted(Me, New GetBFCounselorsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/BreastfeedingServices/SaveBFCounselor", RequestNamespace:="http://localhost/Wic.Services/BreastfeedingServices", ResponseNamespace:="http://localhost/Wic.Services/BreastfeedingServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveBFCounselor(ByVal bfCounselor As String) As String
            ' The counselor travels as one string parameter, escaped as XML text by the
            ' serializer, so the service receives it unchanged; no check on its content happens on
            ' the client side.
            Dim results() As Object = Me.Invoke("SaveBFCounselor", New Object() {bfCounselor})
            ' The string the service sends back is returned as is; what it holds is decided by the
            ' service.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveBFCounselor(ByVal bfCounselor As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form carrying the same single argument.
            Return Me.BeginInvoke("SaveBFCounselor", New Object() {bfCounselor}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveBFCounselor(ByVal asyncResult As System.IAsyncResult) As String
            ' Collects the reply of BeginSaveBFCounselor and rethrows any failure from that call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveBFCounselorAsync(ByVal bfCounselor As String)
            ' Forwards with a Nothing user state.
            Me.SaveBFCounselorAsync(bfCounselor, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveBFCounselorAsync(ByVal bfCounselor As String, ByVal userState As Object)
            ' The completion delegate is built once, on the first Async save.
            If (Me.SaveBFCounselorOperationCompleted Is Nothing) Then
                ' Binds it to OnSaveBFCounselorOperationCompleted.
                Me.SaveBFCounselorOperationCompleted = AddressOf Me.OnSaveBFCounselorOperationCompleted
            End If
            ' Returns at once; a caller that needs to know the save finished must subscribe to
            ' SaveBFCounselorCompleted before calling.
            Me.InvokeAsync("SaveBFCounselor", New Object() {bfCounselor}, Me.SaveBFCounselorOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for SaveBFCounselorAsync.
        ''' </summary>
        Private Sub OnSaveBFCounselorOperationCompleted(ByVal arg As Object)
            ' Without a subscriber the save's outcome, including a failure, goes unreported.
            If (Not (Me.SaveBFCounselorCompletedEvent) Is Nothing) Then
                ' Recovers the typed completion data from the untyped argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the results, error, cancel flag and user state to subscribers.
                RaiseEvent SaveBFCounselorCompleted(Me, New SaveBFCounselorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/BreastfeedingServices/GetBFCounselorContactHistory", RequestNamespace:="http://localhost/Wic.Services/BreastfeedingServices", ResponseNamespace:="http://localhost/Wic.Services/BreastfeedingServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetBFCounselorContactHistory(ByVal stateWicId As String) As String
            ' Sends the state WIC identifier as the only parameter; the client passes Nothing or
            ' an empty string on without checking.
            Dim results() As Object = Me.Invoke("GetBFCounselorContactHistory", New Object() {stateWicId})
            ' Returns the service's reply as a String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetBFCounselorContactHistory(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of the history lookup.
            Return Me.BeginInvoke("GetBFCounselorContactHistory", New Object() {stateWicId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetBFCounselorContactHistory(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for and returns the reply of BeginGetBFCounselorContactHistory, rethrowing any
            ' error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetBFCounselorContactHistoryAsync(ByVal stateWicId As String)
            ' Forwards with a Nothing user state.
            Me.GetBFCounselorContactHistoryAsync(stateWicId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetBFCounselorContactHistoryAsync(ByVal stateWicId As String, ByVal userState As Object)
            ' Builds the completion delegate on first use.
            If (Me.GetBFCounselorContactHistoryOperationCompleted Is Nothing) Then
                ' Binds it to OnGetBFCounselorContactHistoryOperationCompleted.
                Me.GetBFCounselorContactHistoryOperationCompleted = AddressOf Me.OnGetBFCounselorContactHistoryOperationCompleted
            End If
            ' Starts the lookup and returns without waiting.
            Me.InvokeAsync("GetBFCounselorContactHistory", New Object() {stateWicId}, Me.GetBFCounselorContactHistoryOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for GetBFCounselorContactHistoryAsync.
        ''' </summary>
        Private Sub OnGetBFCounselorContactHistoryOperationCompleted(ByVal arg As Object)
            ' Nothing to do when no handler is attached to the event.
            If (Not (Me.GetBFCounselorContactHistoryCompletedEvent) Is Nothing) Then
                ' Casts the base completion payload to InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the history event with the raw results and status.
                RaiseEvent GetBFCounselorContactHistoryCompleted(Me, New GetBFCounselorContactHistoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/BreastfeedingServices/SaveBFCounselorContact", RequestNamespace:="http://localhost/Wic.Services/BreastfeedingServices", ResponseNamespace:="http://localhost/Wic.Services/BreastfeedingServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveBFCounselorContact(ByVal bfCounselorContactListItem As String) As String
            ' The contact list item travels as one string parameter inside the wrapper element.
            Dim results() As Object = Me.Invoke("SaveBFCounselorContact", New Object() {bfCounselorContactListItem})
            ' Returns the service's reply unchanged.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveBFCounselorContact(ByVal bfCounselorContactListItem As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of the contact save.
            Return Me.BeginInvoke("SaveBFCounselorContact", New Object() {bfCounselorContactListItem}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveBFCounselorContact(ByVal asyncResult As System.IAsyncResult) As String
            ' Collects the reply of BeginSaveBFCounselorContact and rethrows any failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveBFCounselorContactAsync(ByVal bfCounselorContactListItem As String)
            ' Forwards with a Nothing user state.
            Me.SaveBFCounselorContactAsync(bfCounselorContactListItem, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveBFCounselorContactAsync(ByVal bfCounselorContactListItem As String, ByVal userState As Object)
            ' Builds the completion delegate once.
            If (Me.SaveBFCounselorContactOperationCompleted Is Nothing) Then
                ' Binds it to OnSaveBFCounselorContactOperationCompleted.
                Me.SaveBFCounselorContactOperationCompleted = AddressOf Me.OnSaveBFCounselorContactOperationCompleted
            End If
            ' Returns immediately; the outcome is reported only through
            ' SaveBFCounselorContactCompleted.
            Me.InvokeAsync("SaveBFCounselorContact", New Object() {bfCounselorContactListItem}, Me.SaveBFCounselorContactOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for SaveBFCounselorContactAsync.
        ''' </summary>
        Private Sub OnSaveBFCounselorContactOperationCompleted(ByVal arg As Object)
            ' An unobserved save result, including an error, is dropped here.
            If (Not (Me.SaveBFCounselorContactCompletedEvent) Is Nothing) Then
                ' Recovers the typed completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards results and status to subscribers.
                RaiseEvent SaveBFCounselorContactCompleted(Me, New SaveBFCounselorContactCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/BreastfeedingServices/GetBFSummaryReportItems", RequestNamespace:="http://localhost/Wic.Services/BreastfeedingServices", ResponseNamespace:="http://localhost/Wic.Services/BreastfeedingServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetBFSummaryReportItems(ByVal agencyid As String, ByVal clinicIds As String, ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal rBy As StateOfficeReportEnum) As String
            ' Month and year go out as plain integers with no range check on the client, so a
            ' month of 13 or a year of 0 reaches the service unchanged; the enum value is written
            ' by the XML serializer under its member name.
            Dim results() As Object = Me.Invoke("GetBFSummaryReportItems", New Object() {agencyid, clinicIds, SelectedMonth, SelectedYear, rBy})
            ' Returns the report reply as a String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetBFSummaryReportItems(ByVal agencyid As String, ByVal clinicIds As String, ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal rBy As StateOfficeReportEnum, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form with the same five arguments in the same order.
            Return Me.BeginInvoke("GetBFSummaryReportItems", New Object() {agencyid, clinicIds, SelectedMonth, SelectedYear, rBy}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetBFSummaryReportItems(ByVal asyncResult As System.IAsyncResult) As String
            ' Collects the reply of BeginGetBFSummaryReportItems and rethrows any error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetBFSummaryReportItemsAsync(ByVal agencyid As String, ByVal clinicIds As String, ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal rBy As StateOfficeReportEnum)
            ' Forwards with a Nothing user state.
            Me.GetBFSummaryReportItemsAsync(agencyid, clinicIds, SelectedMonth, SelectedYear, rBy, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetBFSummaryReportItemsAsync(ByVal agencyid As String, ByVal clinicIds As String, ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal rBy As StateOfficeReportEnum, ByVal userState As Object)
            ' Builds the completion delegate on first use.
            If (Me.GetBFSummaryReportItemsOperationCompleted Is Nothing) Then
                ' Binds it to OnGetBFSummaryReportItemsOperationCompleted.
                Me.GetBFSummaryReportItemsOperationCompleted = AddressOf Me.OnGetBFSummaryReportItemsOperationCompleted
            End If
            ' Starts the report request and returns without waiting.
            Me.InvokeAsync("GetBFSummaryReportItems", New Object() {agencyid, clinicIds, SelectedMonth, SelectedYear, rBy}, Me.GetBFSummaryReportItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for GetBFSummaryReportItemsAsync.
        ''' </summary>
        Private Sub OnGetBFSummaryReportItemsOperationCompleted(ByVal arg As Object)
            ' Skips raising when no one listens.
            If (Not (Me.GetBFSummaryReportItemsCompletedEvent) Is Nothing) Then
                ' Casts the base completion payload back to its type.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the summary event with raw results and status.
                RaiseEvent GetBFSummaryReportItemsCompleted(Me, New GetBFSummaryReportItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/BreastfeedingServices/GetBFCounselorReferrals", RequestNamespace:="http://localhost/Wic.Services/BreastfeedingServices", ResponseNamespace:="http://localhost/Wic.Services/BreastfeedingServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetBFCounselorReferrals(ByVal fromDate As Date, ByVal toDate As Date) As String
            ' Both dates are serialized as XML date-time values; the client does not check that
            ' fromDate comes before toDate.
            Dim results() As Object = Me.Invoke("GetBFCounselorReferrals", New Object() {fromDate, toDate})
            ' Returns the referral reply as a String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetBFCounselorReferrals(ByVal fromDate As Date, ByVal toDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of the referral query.
            Return Me.BeginInvoke("GetBFCounselorReferrals", New Object() {fromDate, toDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetBFCounselorReferrals(ByVal asyncResult As System.IAsyncResult) As String
            ' Collects the reply of BeginGetBFCounselorReferrals and rethrows any error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetBFCounselorReferralsAsync(ByVal fromDate As Date, ByVal toDate As Date)
            ' Forwards with a Nothing user state.
            Me.GetBFCounselorReferralsAsync(fromDate, toDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetBFCounselorReferralsAsync(ByVal fromDate As Date, ByVal toDate As Date, ByVal userState As Object)
            ' Builds the completion delegate once.
            If (Me.GetBFCounselorReferralsOperationCompleted Is Nothing) Then
                ' Binds it to OnGetBFCounselorReferralsOperationCompleted.
                Me.GetBFCounselorReferralsOperationCompleted = AddressOf Me.OnGetBFCounselorReferralsOperationCompleted
            End If
            ' Starts the query and returns at once.
            Me.InvokeAsync("GetBFCounselorReferrals", New Object() {fromDate, toDate}, Me.GetBFCounselorReferralsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for GetBFCounselorReferralsAsync.
        ''' </summary>
        Private Sub OnGetBFCounselorReferralsOperationCompleted(ByVal arg As Object)
            ' Without a subscriber the reply is discarded.
            If (Not (Me.GetBFCounselorReferralsCompletedEvent) Is Nothing) Then
                ' Recovers the typed completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the referrals event with raw results and status.
                RaiseEvent GetBFCounselorReferralsCompleted(Me, New GetBFCounselorReferralsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/BreastfeedingServices/LoadBreastPumpIssuance", RequestNamespace:="http://localhost/Wic.Services/BreastfeedingServices", ResponseNamespace:="http://localhost/Wic.Services/BreastfeedingServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LoadBreastPumpIssuance(ByVal agencyId As String, ByVal clinicId As String, ByVal subClassType As String, ByVal subClassUse As String, ByVal fromDate As Date, ByVal toDate As Date) As String
            ' Argument order here is agencyId, clinicId, subClassType, subClassUse, fromDate,
            ' toDate, with type before use; the array must keep that order because values are
            ' matched by position.
            Dim results() As Object = Me.Invoke("LoadBreastPumpIssuance", New Object() {agencyId, clinicId, subClassType, subClassUse, fromDate, toDate})
            ' Returns the issuance reply as a String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginLoadBreastPumpIssuance(ByVal agencyId As String, ByVal clinicId As String, ByVal subClassType As String, ByVal subClassUse As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form with the same six arguments.
            Return Me.BeginInvoke("LoadBreastPumpIssuance", New Object() {agencyId, clinicId, subClassType, subClassUse, fromDate, toDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndLoadBreastPumpIssuance(ByVal asyncResult As System.IAsyncResult) As String
            ' Collects the reply of BeginLoadBreastPumpIssuance and rethrows any error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub LoadBreastPumpIssuanceAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal subClassType As String, ByVal subClassUse As String, ByVal fromDate As Date, ByVal toDate As Date)
            ' Forwards with a Nothing user state.
            Me.LoadBreastPumpIssuanceAsync(agencyId, clinicId, subClassType, subClassUse, fromDate, toDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LoadBreastPumpIssuanceAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal subClassType As String, ByVal subClassUse As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal userState As Object)
            ' Builds the completion delegate on first use.
            If (Me.LoadBreastPumpIssuanceOperationCompleted Is Nothing) Then
                ' Binds it to OnLoadBreastPumpIssuanceOperationCompleted.
                Me.LoadBreastPumpIssuanceOperationCompleted = AddressOf Me.OnLoadBreastPumpIssuanceOperationCompleted
            End If
            ' Starts the load and returns without waiting.
            Me.InvokeAsync("LoadBreastPumpIssuance", New Object() {agencyId, clinicId, subClassType, subClassUse, fromDate, toDate}, Me.LoadBreastPumpIssuanceOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for LoadBreastPumpIssuanceAsync.
        ''' </summary>
        Private Sub OnLoadBreastPumpIssuanceOperationCompleted(ByVal arg As Object)
            ' Nothing is raised when the event has no handler.
            If (Not (Me.LoadBreastPumpIssuanceCompletedEvent) Is Nothing) Then
                ' Casts the base completion payload back to its type.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards results and status to subscribers.
                RaiseEvent LoadBreastPumpIssuanceCompleted(Me, New LoadBreastPumpIssuanceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/BreastfeedingServices/GetBFSupplyIssueListItems", RequestNamespace:="http://localhost/Wic.Services/BreastfeedingServices", ResponseNamespace:="http://localhost/Wic.Services/BreastfeedingServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetBFSupplyIssueListItems(ByVal clinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date) As String
            ' The clinicIds array is one element of the argument array, not spread out, so the
            ' service receives a single array parameter with one entry per clinic; an empty array
            ' sends an empty list.
            Dim results() As Object = Me.Invoke("GetBFSupplyIssueListItems", New Object() {clinicIds, fromDate, toDate})
            ' Returns the supply issue reply as a String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetBFSupplyIssueListItems(ByVal clinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form, again with the clinic array as one argument.
            Return Me.BeginInvoke("GetBFSupplyIssueListItems", New Object() {clinicIds, fromDate, toDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetBFSupplyIssueListItems(ByVal asyncResult As System.IAsyncResult) As String
            ' Collects the reply of BeginGetBFSupplyIssueListItems and rethrows any error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetBFSupplyIssueListItemsAsync(ByVal clinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date)
            ' Forwards with a Nothing user state.
            Me.GetBFSupplyIssueListItemsAsync(clinicIds, fromDate, toDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetBFSupplyIssueListItemsAsync(ByVal clinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal userState As Object)
            ' Builds the completion delegate once.
            If (Me.GetBFSupplyIssueListItemsOperationCompleted Is Nothing) Then
                ' Binds it to OnGetBFSupplyIssueListItemsOperationCompleted.
                Me.GetBFSupplyIssueListItemsOperationCompleted = AddressOf Me.OnGetBFSupplyIssueListItemsOperationCompleted
            End If
            ' Starts the request and returns immediately.
            Me.InvokeAsync("GetBFSupplyIssueListItems", New Object() {clinicIds, fromDate, toDate}, Me.GetBFSupplyIssueListItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for GetBFSupplyIssueListItemsAsync.
        ''' </summary>
        Private Sub OnGetBFSupplyIssueListItemsOperationCompleted(ByVal arg As Object)
            ' Skips raising when no one listens.
            If (Not (Me.GetBFSupplyIssueListItemsCompletedEvent) Is Nothing) Then
                ' Recovers the typed completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the supply issue event with raw results and status.
                RaiseEvent GetBFSupplyIssueListItemsCompleted(Me, New GetBFSupplyIssueListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/BreastfeedingServices/GetBreastpumpIssueListItems", RequestNamespace:="http://localhost/Wic.Services/BreastfeedingServices", ResponseNamespace:="http://localhost/Wic.Services/BreastfeedingServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetBreastpumpIssueListItems(ByVal clinicIds() As String, ByVal subClassType As String, ByVal subClassUse As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal includeNonWic As Boolean) As String
            ' Six positional values with type before use, as in LoadBreastPumpIssuance, and the
            ' includeNonWic flag last; the clinic array again travels as a single parameter.
            Dim results() As Object = Me.Invoke("GetBreastpumpIssueListItems", New Object() {clinicIds, subClassType, subClassUse, fromDate, toDate, includeNonWic})
            ' Returns the pump issue reply as a String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetBreastpumpIssueListItems(ByVal clinicIds() As String, ByVal subClassType As String, ByVal subClassUse As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal includeNonWic As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form with the same arguments in the same order.
            Return Me.BeginInvoke("GetBreastpumpIssueListItems", New Object() {clinicIds, subClassType, subClassUse, fromDate, toDate, includeNonWic}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetBreastpumpIssueListItems(ByVal asyncResult As System.IAsyncResult) As String
            ' Collects the reply of BeginGetBreastpumpIssueListItems and rethrows any error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetBreastpumpIssueListItemsAsync(ByVal clinicIds() As String, ByVal subClassType As String, ByVal subClassUse As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal includeNonWic As Boolean)
            ' Forwards with a Nothing user state.
            Me.GetBreastpumpIssueListItemsAsync(clinicIds, subClassType, subClassUse, fromDate, toDate, includeNonWic, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetBreastpumpIssueListItemsAsync(ByVal clinicIds() As String, ByVal subClassType As String, ByVal subClassUse As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal includeNonWic As Boolean, ByVal userState As Object)
            ' Builds the completion delegate on first use.
            If (Me.GetBreastpumpIssueListItemsOperationCompleted Is Nothing) Then
                ' Binds it to OnGetBreastpumpIssueListItemsOperationCompleted.
                Me.GetBreastpumpIssueListItemsOperationCompleted = AddressOf Me.OnGetBreastpumpIssueListItemsOperationCompleted
            End If
            ' Starts the request and returns without waiting.
            Me.InvokeAsync("GetBreastpumpIssueListItems", New Object() {clinicIds, subClassType, subClassUse, fromDate, toDate, includeNonWic}, Me.GetBreastpumpIssueListItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for GetBreastpumpIssueListItemsAsync.
        ''' </summary>
        Private Sub OnGetBreastpumpIssueListItemsOperationCompleted(ByVal arg As Object)
            ' With no subscriber the reply is dropped.
            If (Not (Me.GetBreastpumpIssueListItemsCompletedEvent) Is Nothing) Then
                ' Casts the base completion payload back to its type.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards results and status to subscribers.
                RaiseEvent GetBreastpumpIssueListItemsCompleted(Me, New GetBreastpumpIssueListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/BreastfeedingServices/GetBreastpumpIssueToBFCounselorsLis"& _ 
            "tItems", RequestNamespace:="http://localhost/Wic.Services/BreastfeedingServices", ResponseNamespace:="http://localhost/Wic.Services/BreastfeedingServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetBreastpumpIssueToBFCounselorsListItems(ByVal clinicIds() As String, ByVal subClassUse As String, ByVal subClassType As String, ByVal fromDate As Date, ByVal ToDate As Date) As String
            ' Here subClassUse comes before subClassType, the reverse of LoadBreastPumpIssuance
            ' and GetBreastpumpIssueListItems, so callers that pass values by position must follow
            ' this signature. The action name in the attribute above is one string joined from two
            ' literals.
            Dim results() As Object = Me.Invoke("GetBreastpumpIssueToBFCounselorsListItems", New Object() {clinicIds, subClassUse, subClassType, fromDate, ToDate})
            ' Returns the reply as a String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetBreastpumpIssueToBFCounselorsListItems(ByVal clinicIds() As String, ByVal subClassUse As String, ByVal subClassType As String, ByVal fromDate As Date, ByVal ToDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form keeping the same use-before-type order.
            Return Me.BeginInvoke("GetBreastpumpIssueToBFCounselorsListItems", New Object() {clinicIds, subClassUse, subClassType, fromDate, ToDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetBreastpumpIssueToBFCounselorsListItems(ByVal asyncResult As System.IAsyncResult) As String
            ' Collects the reply of BeginGetBreastpumpIssueToBFCounselorsListItems and rethrows
            ' any error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetBreastpumpIssueToBFCounselorsListItemsAsync(ByVal clinicIds() As String, ByVal subClassUse As String, ByVal subClassType As String, ByVal fromDate As Date, ByVal ToDate As Date)
            ' Forwards with a Nothing user state and the same argument order.
            Me.GetBreastpumpIssueToBFCounselorsListItemsAsync(clinicIds, subClassUse, subClassType, fromDate, ToDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetBreastpumpIssueToBFCounselorsListItemsAsync(ByVal clinicIds() As String, ByVal subClassUse As String, ByVal subClassType As String, ByVal fromDate As Date, ByVal ToDate As Date, ByVal userState As Object)
            ' Builds the completion delegate once.
            If (Me.GetBreastpumpIssueToBFCounselorsListItemsOperationCompleted Is Nothing) Then
                ' Binds it to OnGetBreastpumpIssueToBFCounselorsListItemsOperationCompleted.
                Me.GetBreastpumpIssueToBFCounselorsListItemsOperationCompleted = AddressOf Me.OnGetBreastpumpIssueToBFCounselorsListItemsOperationCompleted
            End If
            ' Starts the request and returns at once.
            Me.InvokeAsync("GetBreastpumpIssueToBFCounselorsListItems", New Object() {clinicIds, subClassUse, subClassType, fromDate, ToDate}, Me.GetBreastpumpIssueToBFCounselorsListItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for GetBreastpumpIssueToBFCounselorsListItemsAsync.
        ''' </summary>
        Private Sub OnGetBreastpumpIssueToBFCounselorsListItemsOperationCompleted(ByVal arg As Object)
            ' Nothing is raised without a subscriber.
            If (Not (Me.GetBreastpumpIssueToBFCounselorsListItemsCompletedEvent) Is Nothing) Then
                ' Recovers the typed completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the event with raw results and status.
                RaiseEvent GetBreastpumpIssueToBFCounselorsListItemsCompleted(Me, New GetBreastpumpIssueToBFCounselorsListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/BreastfeedingServices/GetBreastpumpLoanedLocations", RequestNamespace:="http://localhost/Wic.Services/BreastfeedingServices", ResponseNamespace:="http://localhost/Wic.Services/BreastfeedingServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetBreastpumpLoanedLocations(ByVal selectedClinicIds() As String) As String
            ' The selected clinic IDs go out as the operation's only parameter, a single string
            ' array.
            Dim results() As Object = Me.Invoke("GetBreastpumpLoanedLocations", New Object() {selectedClinicIds})
            ' Returns the locations reply as a String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetBreastpumpLoanedLocations(ByVal selectedClinicIds() As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of the locations query.
            Return Me.BeginInvoke("GetBreastpumpLoanedLocations", New Object() {selectedClinicIds}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetBreastpumpLoanedLocations(ByVal asyncResult As System.IAsyncResult) As String
            ' Collects the reply of BeginGetBreastpumpLoanedLocations and rethrows any error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetBreastpumpLoanedLocationsAsync(ByVal selectedClinicIds() As String)
            ' Forwards with a Nothing user state.
            Me.GetBreastpumpLoanedLocationsAsync(selectedClinicIds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetBreastpumpLoanedLocationsAsync(ByVal selectedClinicIds() As String, ByVal userState As Object)
            ' Builds the completion delegate on first use.
            If (Me.GetBreastpumpLoanedLocationsOperationCompleted Is Nothing) Then
                ' Binds it to OnGetBreastpumpLoanedLocationsOperationCompleted.
                Me.GetBreastpumpLoanedLocationsOperationCompleted = AddressOf Me.OnGetBreastpumpLoanedLocationsOperationCompleted
            End If
            ' Starts the query and returns immediately.
            Me.InvokeAsync("GetBreastpumpLoanedLocations", New Object() {selectedClinicIds}, Me.GetBreastpumpLoanedLocationsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for GetBreastpumpLoanedLocationsAsync.
        ''' </summary>
        Private Sub OnGetBreastpumpLoanedLocationsOperationCompleted(ByVal arg As Object)
            ' Skips raising when no handler is attached.
            If (Not (Me.GetBreastpumpLoanedLocationsCompletedEvent) Is Nothing) Then
                ' Casts the base completion payload back to its type.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards results and status to subscribers.
                RaiseEvent GetBreastpumpLoanedLocationsCompleted(Me, New GetBreastpumpLoanedLocationsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/BreastfeedingServices/GetBreastpumpReturnedToManufacture"& _ 
            "rListItems", RequestNamespace:="http://localhost/Wic.Services/BreastfeedingServices", ResponseNamespace:="http://localhost/Wic.Services/BreastfeedingServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetBreastpumpReturnedToManufacturerListItems(ByVal clinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date) As String
            ' Clinic array plus date range, in the same shape as GetBFSupplyIssueListItems; the
            ' action name in the attribute above is again one string joined from two literals.
            Dim results() As Object = Me.Invoke("GetBreastpumpReturnedToManufacturerListItems", New Object() {clinicIds, fromDate, toDate})
            ' Returns the reply as a String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetBreastpumpReturnedToManufacturerListItems(ByVal clinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form with the same three arguments.
            Return Me.BeginInvoke("GetBreastpumpReturnedToManufacturerListItems", New Object() {clinicIds, fromDate, toDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetBreastpumpReturnedToManufacturerListItems(ByVal asyncResult As System.IAsyncResult) As String
            ' Collects the reply of BeginGetBreastpumpReturnedToManufacturerListItems and rethrows
            ' any error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetBreastpumpReturnedToManufacturerListItemsAsync(ByVal clinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date)
            ' Forwards with a Nothing user state.
            Me.GetBreastpumpReturnedToManufacturerListItemsAsync(clinicIds, fromDate, toDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetBreastpumpReturnedToManufacturerListItemsAsync(ByVal clinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal userState As Object)
            ' Builds the completion delegate once.
            If (Me.GetBreastpumpReturnedToManufacturerListItemsOperationCompleted Is Nothing) Then
                ' Binds it to OnGetBreastpumpReturnedToManufacturerListItemsOperationCompleted.
                Me.GetBreastpumpReturnedToManufacturerListItemsOperationCompleted = AddressOf Me.OnGetBreastpumpReturnedToManufacturerListItemsOperationCompleted
            End If
            ' Starts the request and returns without waiting.
            Me.InvokeAsync("GetBreastpumpReturnedToManufacturerListItems", New Object() {clinicIds, fromDate, toDate}, Me.GetBreastpumpReturnedToManufacturerListItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for GetBreastpumpReturnedToManufacturerListItemsAsync.
        ''' </summary>
        Private Sub OnGetBreastpumpReturnedToManufacturerListItemsOperationCompleted(ByVal arg As Object)
            ' Without a subscriber the reply and any error are dropped.
            If (Not (Me.GetBreastpumpReturnedToManufacturerListItemsCompletedEvent) Is Nothing) Then
                ' Recovers the typed completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the event with raw results and status.
                RaiseEvent GetBreastpumpReturnedToManufacturerListItemsCompleted(Me, New GetBreastpumpReturnedToManufacturerListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Cancels the pending Async call started with this same userState; its Completed event
            ' then reports Cancelled as True. Calls started with a Nothing user state cannot be
            ' reached this way.
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing or empty address returns False before any parsing, so it never counts as a
            ' local development host.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' Only an absolute URI parses here; a relative or malformed string makes the Uri
            ' constructor throw, and that exception passes out through the constructor or the Url
            ' setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            ' Any other address, including localhost on a scheme's default port, is treated as
            ' remote.
            Return false
        End Function
    End Class
    
End Namespace
