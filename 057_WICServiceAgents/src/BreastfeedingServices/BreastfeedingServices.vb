' Exposes the breastfeeding web service's operations as a SOAP client proxy, with three ways to
' call each remote operation: a blocking call, a Begin/End pair, and an Async call that reports
' back through an event. Every variant hands the operation name and an Object array of arguments
' to the base SoapHttpClientProtocol, which serializes the request, posts it to Url and unwraps
' the reply; each method reads the reply as element 0 cast to String. The Async path keeps one
' cached callback field per operation and raises the matching Completed event only when a handler
' is attached. Url and UseDefaultCredentials are shadowed so that default credentials the
' constructor turned on for a local address can be dropped when the address moves elsewhere,
' unless a caller set them on purpose.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace BreastfeedingServices
    
    ''' <summary>
    ''' Client proxy for the BreastfeedingServicesSoap binding. DebuggerStepThrough keeps the
    ''' debugger from stepping into these members. The SoapDocumentMethod attribute on each blocking
    ''' method supplies the SOAP action and the request and response namespaces for that whole
    ''' operation, and its Begin and Async forms reuse them by passing the same method name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="BreastfeedingServicesSoap", [Namespace]:="http://localhost/Wic.Services/BreastfeedingServices")>  _
    Public Class BreastfeedingServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each operation has one SendOrPostCallback field like this one; it is created on the
        ''' first Async call for that operation and reused afterwards. It points at the matching
        ''' private On...OperationCompleted method, which InvokeAsync calls when the reply, an error
        ''' or a cancellation arrives. These fields are read and written without any locking.
        ''' </summary>
        Private GetPeerCounselorReferralDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetBFCounselorsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveBFCounselorOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetBFCounselorContactHistoryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveBFCounselorContactOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetBFSummaryReportItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetBFCounselorReferralsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LoadBreastPumpIssuanceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetBFSupplyIssueListItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetBreastpumpIssueListItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetBreastpumpIssueToBFCounselorsListItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetBreastpumpLoanedLocationsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetBreastpumpReturnedToManufacturerListItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether the current UseDefaultCredentials value counts as the caller's choice.
        ''' The constructor sets it False only in the branch where it switched default credentials
        ''' on by itself, and the UseDefaultCredentials setter always sets it True. The Url setter
        ''' reads it to decide whether leaving a local address should also switch default
        ''' credentials off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            ' Base initialization runs first; the Url assignment that follows goes through this
            ' class's shadowed setter rather than straight to the base property.
            MyBase.New
            ' Because this uses the shadowed Url setter, the local-address check in that setter
            ' runs during construction too. Callers can replace this default address afterwards
            ' through the same property.
            Me.Url = "http://localhost/wic.services/BreastfeedingServices.asmx"
            ' IsLocalFileSystemWebService needs both a localhost host and a port of 1024 or more.
            ' The default address names no port, so Uri reports the http default of 80, the test
            ' fails, and the Else branch runs.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' The constructor, not a caller, switched default credentials on here. The flag
                ' therefore stays False, so a later move to a non-local Url may undo this setting.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Any other address leaves UseDefaultCredentials untouched and marks the choice as
                ' explicit. Since only the constructor's If branch ever sets the flag to False,
                ' the Url setter's reset can then never fire for this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows rather than overrides the base Url. Code that reaches this object through a
        ''' base-class reference sets MyBase.Url directly and skips the credential adjustment below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three tests must hold: the old address is local (host localhost, port 1024
                ' or above), the caller never set UseDefaultCredentials, and the new address is
                ' not local. Example: after the constructor enabled defaults for localhost on port
                ' 8080, moving to a remote host on port 80 turns them off, while moving to
                ' localhost on port 9000 keeps them. AndAlso stops at the first False, so a
                ' Nothing old address skips the other checks.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the shadowed setter is bypassed and the
                    ' flag stays False; the reset is therefore not mistaken for a caller's own
                    ' choice.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new address is stored only after the check, because the check must still see
                ' the old value in MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that any assignment, even one that repeats the current
        ''' value, marks the choice as explicit. After that, the Url setter will no longer override
        ''' it.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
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
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/BreastfeedingServices/GetPeerCounselorReferralData", RequestNamespace:="http://localhost/Wic.Services/BreastfeedingServices", ResponseNamespace:="http://localhost/Wic.Services/BreastfeedingServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetPeerCounselorReferralData(ByVal AgencyID As String, ByVal ClinicIDs As String, ByVal FromDate As Date, ByVal ToDate As Date, ByVal ReportBy As StateOfficeReportEnum, ByVal ContactReportType As PeerCounselorContactReportTypeEnum) As String
            ' Invoke finds this method by the name given, reads its SOAP attributes, serializes
            ' the six arguments in array order as children of the wrapped request element, and
            ' blocks until the reply arrives. The array's order and count must match this
            ' parameter list. The two enum values are written by the XmlSerializer under their
            ' member names. Server faults and transport failures surface as exceptions from this
            ' call.
            Dim results() As Object = Me.Invoke("GetPeerCounselorReferralData", New Object() {AgencyID, ClinicIDs, FromDate, ToDate, ReportBy, ContactReportType})
            ' The wrapped response yields its single return value as element 0; a Nothing value
            ' converts to a Nothing String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetPeerCounselorReferralData(ByVal AgencyID As String, ByVal ClinicIDs As String, ByVal FromDate As Date, ByVal ToDate As Date, ByVal ReportBy As StateOfficeReportEnum, ByVal ContactReportType As PeerCounselorContactReportTypeEnum, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking and returns the IAsyncResult that must
            ' later be passed to EndGetPeerCounselorReferralData. If callback is given, it runs
            ' when the reply is ready, and asyncState comes back unchanged as
            ' IAsyncResult.AsyncState.
            Return Me.BeginInvoke("GetPeerCounselorReferralData", New Object() {AgencyID, ClinicIDs, FromDate, ToDate, ReportBy, ContactReportType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetPeerCounselorReferralData(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the request started by BeginGetPeerCounselorReferralData, then returns its
            ' String or rethrows the error that request met.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetPeerCounselorReferralDataAsync(ByVal AgencyID As String, ByVal ClinicIDs As String, ByVal FromDate As Date, ByVal ToDate As Date, ByVal ReportBy As StateOfficeReportEnum, ByVal ContactReportType As PeerCounselorContactReportTypeEnum)
            ' Forwards with a Nothing userState, so Completed handlers receive Nothing as
            ' UserState and cannot tell concurrent calls apart by it.
            Me.GetPeerCounselorReferralDataAsync(AgencyID, ClinicIDs, FromDate, ToDate, ReportBy, ContactReportType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetPeerCounselorReferralDataAsync(ByVal AgencyID As String, ByVal ClinicIDs As String, ByVal FromDate As Date, ByVal ToDate As Date, ByVal ReportBy As StateOfficeReportEnum, ByVal ContactReportType As PeerCounselorContactReportTypeEnum, ByVal userState As Object)
            ' The delegate is built once per instance and then shared by every later Async call
            ' for this operation.
            If (Me.GetPeerCounselorReferralDataOperationCompleted Is Nothing) Then
                Me.GetPeerCounselorReferralDataOperationCompleted = AddressOf Me.OnGetPeerCounselorReferralDataOperationCompleted
            End If
            ' InvokeAsync returns at once. The outcome is later passed to
            ' OnGetPeerCounselorReferralDataOperationCompleted along with the same userState.
            Me.InvokeAsync("GetPeerCounselorReferralData", New Object() {AgencyID, ClinicIDs, FromDate, ToDate, ReportBy, ContactReportType}, Me.GetPeerCounselorReferralDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges the base protocol's completion to the public event; arg is the
        ''' InvokeCompletedEventArgs the base class built for this call.
        ''' </summary>
        Private Sub OnGetPeerCounselorReferralDataOperationCompleted(ByVal arg As Object)
            ' GetPeerCounselorReferralDataCompletedEvent is the hidden backing field VB creates
            ' for the event. With no handler attached, the outcome, including any error, is
            ' dropped silently.
            If (Not (Me.GetPeerCounselorReferralDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies Results, Error, Cancelled and UserState into this operation's own
                ' event-args type. A handler should check Error and Cancelled before it reads
                ' anything from Results.
                RaiseEvent GetPeerCounselorReferralDataCompleted(Me, New GetPeerCounselorReferralDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/BreastfeedingServices/GetBFCounselors", RequestNamespace:="http://localhost/Wic.Services/BreastfeedingServices", ResponseNamespace:="http://localhost/Wic.Services/BreastfeedingServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetBFCounselors() As String
            ' The operation takes no arguments, so an empty Object array (upper bound -1) is sent
            ' and the wrapped request element has no children.
            Dim results() As Object = Me.Invoke("GetBFCounselors", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetBFCounselors(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start with the same empty argument list; only EndGetBFCounselors turns
            ' its IAsyncResult into the reply String.
            Return Me.BeginInvoke("GetBFCounselors", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetBFCounselors(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks if the reply has not yet arrived, then unwraps element 0 just as the blocking
            ' call does.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetBFCounselorsAsync()
            ' Shorthand for the overload below with no userState.
            Me.GetBFCounselorsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetBFCounselorsAsync(ByVal userState As Object)
            ' Lazy creation means the first Async call on an instance pays for building the
            ' delegate; later calls reuse the one held in GetBFCounselorsOperationCompleted.
            If (Me.GetBFCounselorsOperationCompleted Is Nothing) Then
                Me.GetBFCounselorsOperationCompleted = AddressOf Me.OnGetBFCounselorsOperationCompleted
            End If
            ' Empty argument array again; the callback field set just above decides where the
            ' outcome is delivered.
            Me.InvokeAsync("GetBFCounselors", New Object(-1) {}, Me.GetBFCounselorsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetBFCounselorsOperationCompleted(ByVal arg As Object)
            ' Skips the cast and the args allocation entirely when no one listens to
            ' GetBFCounselorsCompleted.
            If (Not (Me.GetBFCounselorsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised with Me as the sender, so a handler shared by several proxy instances can
                ' tell which one finished.
                RaiseEvent GetBFCounselorsCompleted(Me, New GetBFCounselorsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/BreastfeedingServices/SaveBFCounselor", RequestNamespace:="http://localhost/Wic.Services/BreastfeedingServices", ResponseNamespace:="http://localhost/Wic.Services/BreastfeedingServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveBFCounselor(ByVal bfCounselor As String) As String
            ' The counselor goes across as one String argument and the server's answer comes back
            ' as one String. This layer does not inspect or validate either value.
            Dim results() As Object = Me.Invoke("SaveBFCounselor", New Object() {bfCounselor})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveBFCounselor(ByVal bfCounselor As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same request as SaveBFCounselor, started without blocking; the save has not happened
            ' until EndSaveBFCounselor returns without throwing.
            Return Me.BeginInvoke("SaveBFCounselor", New Object() {bfCounselor}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveBFCounselor(ByVal asyncResult As System.IAsyncResult) As String
            ' Any server fault from the save surfaces here as an exception, not at the Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveBFCounselorAsync(ByVal bfCounselor As String)
            ' Forwards with a Nothing userState.
            Me.SaveBFCounselorAsync(bfCounselor, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveBFCounselorAsync(ByVal bfCounselor As String, ByVal userState As Object)
            ' The delegate is created once per proxy instance and then reused.
            If (Me.SaveBFCounselorOperationCompleted Is Nothing) Then
                Me.SaveBFCounselorOperationCompleted = AddressOf Me.OnSaveBFCounselorOperationCompleted
            End If
            ' Fire-and-forget from the caller's view: success or failure of the save is known only
            ' through SaveBFCounselorCompleted.
            Me.InvokeAsync("SaveBFCounselor", New Object() {bfCounselor}, Me.SaveBFCounselorOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveBFCounselorOperationCompleted(ByVal arg As Object)
            ' Without a SaveBFCounselorCompleted handler, a failed save on the Async path goes
            ' unnoticed.
            If (Not (Me.SaveBFCounselorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler receives the outcome with the caller's userState, so a caller can
                ' match each reply to the counselor it submitted.
                RaiseEvent SaveBFCounselorCompleted(Me, New SaveBFCounselorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/BreastfeedingServices/GetBFCounselorContactHistory", RequestNamespace:="http://localhost/Wic.Services/BreastfeedingServices", ResponseNamespace:="http://localhost/Wic.Services/BreastfeedingServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetBFCounselorContactHistory(ByVal stateWicId As String) As String
            ' stateWicId is the only argument and is sent as given; a Nothing value is passed on
            ' to the serializer unchanged.
            Dim results() As Object = Me.Invoke("GetBFCounselorContactHistory", New Object() {stateWicId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetBFCounselorContactHistory(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start; pair with EndGetBFCounselorContactHistory to get the history
            ' String.
            Return Me.BeginInvoke("GetBFCounselorContactHistory", New Object() {stateWicId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetBFCounselorContactHistory(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns element 0 of the unwrapped reply for the call begun above.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetBFCounselorContactHistoryAsync(ByVal stateWicId As String)
            ' Forwards with no userState.
            Me.GetBFCounselorContactHistoryAsync(stateWicId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetBFCounselorContactHistoryAsync(ByVal stateWicId As String, ByVal userState As Object)
            ' Caches the completion delegate in GetBFCounselorContactHistoryOperationCompleted on
            ' first use.
            If (Me.GetBFCounselorContactHistoryOperationCompleted Is Nothing) Then
                Me.GetBFCounselorContactHistoryOperationCompleted = AddressOf Me.OnGetBFCounselorContactHistoryOperationCompleted
            End If
            ' The single-element array carries stateWicId in the position the wrapped request
            ' expects.
            Me.InvokeAsync("GetBFCounselorContactHistory", New Object() {stateWicId}, Me.GetBFCounselorContactHistoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetBFCounselorContactHistoryOperationCompleted(ByVal arg As Object)
            ' Raises only when at least one handler is attached.
            If (Not (Me.GetBFCounselorContactHistoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event args carry the raw Results array together with Error, Cancelled and
                ' UserState.
                RaiseEvent GetBFCounselorContactHistoryCompleted(Me, New GetBFCounselorContactHistoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/BreastfeedingServices/SaveBFCounselorContact", RequestNamespace:="http://localhost/Wic.Services/BreastfeedingServices", ResponseNamespace:="http://localhost/Wic.Services/BreastfeedingServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveBFCounselorContact(ByVal bfCounselorContactListItem As String) As String
            ' The contact item is sent as one String, and the reply String is returned unchanged.
            Dim results() As Object = Me.Invoke("SaveBFCounselorContact", New Object() {bfCounselorContactListItem})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveBFCounselorContact(ByVal bfCounselorContactListItem As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start; completion must be collected through EndSaveBFCounselorContact.
            Return Me.BeginInvoke("SaveBFCounselorContact", New Object() {bfCounselorContactListItem}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveBFCounselorContact(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any fault raised while saving the contact.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveBFCounselorContactAsync(ByVal bfCounselorContactListItem As String)
            ' Forwards with a Nothing userState.
            Me.SaveBFCounselorContactAsync(bfCounselorContactListItem, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveBFCounselorContactAsync(ByVal bfCounselorContactListItem As String, ByVal userState As Object)
            ' First Async use on this instance creates the delegate; later calls reuse it.
            If (Me.SaveBFCounselorContactOperationCompleted Is Nothing) Then
                Me.SaveBFCounselorContactOperationCompleted = AddressOf Me.OnSaveBFCounselorContactOperationCompleted
            End If
            ' The outcome arrives later through SaveBFCounselorContactCompleted.
            Me.InvokeAsync("SaveBFCounselorContact", New Object() {bfCounselorContactListItem}, Me.SaveBFCounselorContactOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveBFCounselorContactOperationCompleted(ByVal arg As Object)
            ' No handler means the outcome is discarded.
            If (Not (Me.SaveBFCounselorContactCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the base completion data into this operation's event-args type.
                RaiseEvent SaveBFCounselorContactCompleted(Me, New SaveBFCounselorContactCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/BreastfeedingServices/GetBFSummaryReportItems", RequestNamespace:="http://localhost/Wic.Services/BreastfeedingServices", ResponseNamespace:="http://localhost/Wic.Services/BreastfeedingServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetBFSummaryReportItems(ByVal agencyid As String, ByVal clinicIds As String, ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal rBy As StateOfficeReportEnum) As String
            ' Month and year travel as separate Integers and pass through unchecked, so a value
            ' such as month 13 reaches the server as sent. The array order must stay agency,
            ' clinics, month, year, report-by to match the parameter list.
            Dim results() As Object = Me.Invoke("GetBFSummaryReportItems", New Object() {agencyid, clinicIds, SelectedMonth, SelectedYear, rBy})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetBFSummaryReportItems(ByVal agencyid As String, ByVal clinicIds As String, ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal rBy As StateOfficeReportEnum, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start with the same five arguments in the same order.
            Return Me.BeginInvoke("GetBFSummaryReportItems", New Object() {agencyid, clinicIds, SelectedMonth, SelectedYear, rBy}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetBFSummaryReportItems(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the summary String for the call begun by BeginGetBFSummaryReportItems.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetBFSummaryReportItemsAsync(ByVal agencyid As String, ByVal clinicIds As String, ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal rBy As StateOfficeReportEnum)
            ' Forwards with a Nothing userState.
            Me.GetBFSummaryReportItemsAsync(agencyid, clinicIds, SelectedMonth, SelectedYear, rBy, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetBFSummaryReportItemsAsync(ByVal agencyid As String, ByVal clinicIds As String, ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal rBy As StateOfficeReportEnum, ByVal userState As Object)
            ' Creates the completion delegate once per instance.
            If (Me.GetBFSummaryReportItemsOperationCompleted Is Nothing) Then
                Me.GetBFSummaryReportItemsOperationCompleted = AddressOf Me.OnGetBFSummaryReportItemsOperationCompleted
            End If
            ' Queues the request; the result comes back through GetBFSummaryReportItemsCompleted.
            Me.InvokeAsync("GetBFSummaryReportItems", New Object() {agencyid, clinicIds, SelectedMonth, SelectedYear, rBy}, Me.GetBFSummaryReportItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetBFSummaryReportItemsOperationCompleted(ByVal arg As Object)
            ' Raises only when a handler is attached.
            If (Not (Me.GetBFSummaryReportItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the base completion data on to handlers under this operation's args type.
                RaiseEvent GetBFSummaryReportItemsCompleted(Me, New GetBFSummaryReportItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/BreastfeedingServices/GetBFCounselorReferrals", RequestNamespace:="http://localhost/Wic.Services/BreastfeedingServices", ResponseNamespace:="http://localhost/Wic.Services/BreastfeedingServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetBFCounselorReferrals(ByVal fromDate As Date, ByVal toDate As Date) As String
            ' Two Date values bound the query; this layer does not check that fromDate comes
            ' before toDate.
            Dim results() As Object = Me.Invoke("GetBFCounselorReferrals", New Object() {fromDate, toDate})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetBFCounselorReferrals(ByVal fromDate As Date, ByVal toDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start; pair with EndGetBFCounselorReferrals.
            Return Me.BeginInvoke("GetBFCounselorReferrals", New Object() {fromDate, toDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetBFCounselorReferrals(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for and unwraps the reply begun above.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetBFCounselorReferralsAsync(ByVal fromDate As Date, ByVal toDate As Date)
            ' Forwards with no userState.
            Me.GetBFCounselorReferralsAsync(fromDate, toDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetBFCounselorReferralsAsync(ByVal fromDate As Date, ByVal toDate As Date, ByVal userState As Object)
            ' The delegate is built lazily and reused.
            If (Me.GetBFCounselorReferralsOperationCompleted Is Nothing) Then
                Me.GetBFCounselorReferralsOperationCompleted = AddressOf Me.OnGetBFCounselorReferralsOperationCompleted
            End If
            ' The date range travels in the same order as in the blocking call.
            Me.InvokeAsync("GetBFCounselorReferrals", New Object() {fromDate, toDate}, Me.GetBFCounselorReferralsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetBFCounselorReferralsOperationCompleted(ByVal arg As Object)
            ' Without a handler, nothing is raised.
            If (Not (Me.GetBFCounselorReferralsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive Results, Error, Cancelled and UserState.
                RaiseEvent GetBFCounselorReferralsCompleted(Me, New GetBFCounselorReferralsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/BreastfeedingServices/LoadBreastPumpIssuance", RequestNamespace:="http://localhost/Wic.Services/BreastfeedingServices", ResponseNamespace:="http://localhost/Wic.Services/BreastfeedingServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function LoadBreastPumpIssuance(ByVal agencyId As String, ByVal clinicId As String, ByVal subClassType As String, ByVal subClassUse As String, ByVal fromDate As Date, ByVal toDate As Date) As String
            ' Unlike most list operations here, agency and clinic are single Strings rather than
            ' arrays; the six arguments go in the order shown, with both type strings before the
            ' date range.
            Dim results() As Object = Me.Invoke("LoadBreastPumpIssuance", New Object() {agencyId, clinicId, subClassType, subClassUse, fromDate, toDate})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginLoadBreastPumpIssuance(ByVal agencyId As String, ByVal clinicId As String, ByVal subClassType As String, ByVal subClassUse As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start; pair with EndLoadBreastPumpIssuance.
            Return Me.BeginInvoke("LoadBreastPumpIssuance", New Object() {agencyId, clinicId, subClassType, subClassUse, fromDate, toDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndLoadBreastPumpIssuance(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns element 0 of the unwrapped reply.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub LoadBreastPumpIssuanceAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal subClassType As String, ByVal subClassUse As String, ByVal fromDate As Date, ByVal toDate As Date)
            ' Forwards with a Nothing userState.
            Me.LoadBreastPumpIssuanceAsync(agencyId, clinicId, subClassType, subClassUse, fromDate, toDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LoadBreastPumpIssuanceAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal subClassType As String, ByVal subClassUse As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal userState As Object)
            ' Creates the completion delegate on first use.
            If (Me.LoadBreastPumpIssuanceOperationCompleted Is Nothing) Then
                Me.LoadBreastPumpIssuanceOperationCompleted = AddressOf Me.OnLoadBreastPumpIssuanceOperationCompleted
            End If
            ' Queues the request; the result arrives through LoadBreastPumpIssuanceCompleted.
            Me.InvokeAsync("LoadBreastPumpIssuance", New Object() {agencyId, clinicId, subClassType, subClassUse, fromDate, toDate}, Me.LoadBreastPumpIssuanceOperationCompleted, userState)
        End Sub
        
        Private Sub OnLoadBreastPumpIssuanceOperationCompleted(ByVal arg As Object)
            ' Raises only if a handler exists.
            If (Not (Me.LoadBreastPumpIssuanceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the base completion data for handlers.
                RaiseEvent LoadBreastPumpIssuanceCompleted(Me, New LoadBreastPumpIssuanceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/BreastfeedingServices/GetBFSupplyIssueListItems", RequestNamespace:="http://localhost/Wic.Services/BreastfeedingServices", ResponseNamespace:="http://localhost/Wic.Services/BreastfeedingServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetBFSupplyIssueListItems(ByVal clinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date) As String
            ' clinicIds is placed whole as a single element of the Object array, so the serializer
            ' sends it as one array parameter rather than as separate arguments.
            Dim results() As Object = Me.Invoke("GetBFSupplyIssueListItems", New Object() {clinicIds, fromDate, toDate})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetBFSupplyIssueListItems(ByVal clinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start with the same argument layout.
            Return Me.BeginInvoke("GetBFSupplyIssueListItems", New Object() {clinicIds, fromDate, toDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetBFSupplyIssueListItems(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the call begun by BeginGetBFSupplyIssueListItems.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetBFSupplyIssueListItemsAsync(ByVal clinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date)
            ' Forwards with no userState.
            Me.GetBFSupplyIssueListItemsAsync(clinicIds, fromDate, toDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetBFSupplyIssueListItemsAsync(ByVal clinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal userState As Object)
            ' The delegate is built once and reused.
            If (Me.GetBFSupplyIssueListItemsOperationCompleted Is Nothing) Then
                Me.GetBFSupplyIssueListItemsOperationCompleted = AddressOf Me.OnGetBFSupplyIssueListItemsOperationCompleted
            End If
            ' The result comes back through GetBFSupplyIssueListItemsCompleted.
            Me.InvokeAsync("GetBFSupplyIssueListItems", New Object() {clinicIds, fromDate, toDate}, Me.GetBFSupplyIssueListItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetBFSupplyIssueListItemsOperationCompleted(ByVal arg As Object)
            ' No handler means no event.
            If (Not (Me.GetBFSupplyIssueListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the base completion data to handlers.
                RaiseEvent GetBFSupplyIssueListItemsCompleted(Me, New GetBFSupplyIssueListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/BreastfeedingServices/GetBreastpumpIssueListItems", RequestNamespace:="http://localhost/Wic.Services/BreastfeedingServices", ResponseNamespace:="http://localhost/Wic.Services/BreastfeedingServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetBreastpumpIssueListItems(ByVal clinicIds() As String, ByVal subClassType As String, ByVal subClassUse As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal includeNonWic As Boolean) As String
            ' Six arguments, ending with the includeNonWic flag. The order here is subClassType
            ' then subClassUse, which is the reverse of the BF-counselors variant below.
            Dim results() As Object = Me.Invoke("GetBreastpumpIssueListItems", New Object() {clinicIds, subClassType, subClassUse, fromDate, toDate, includeNonWic})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetBreastpumpIssueListItems(ByVal clinicIds() As String, ByVal subClassType As String, ByVal subClassUse As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal includeNonWic As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start; pair with EndGetBreastpumpIssueListItems.
            Return Me.BeginInvoke("GetBreastpumpIssueListItems", New Object() {clinicIds, subClassType, subClassUse, fromDate, toDate, includeNonWic}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetBreastpumpIssueListItems(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the list String for the call begun above.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetBreastpumpIssueListItemsAsync(ByVal clinicIds() As String, ByVal subClassType As String, ByVal subClassUse As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal includeNonWic As Boolean)
            ' Forwards with a Nothing userState.
            Me.GetBreastpumpIssueListItemsAsync(clinicIds, subClassType, subClassUse, fromDate, toDate, includeNonWic, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetBreastpumpIssueListItemsAsync(ByVal clinicIds() As String, ByVal subClassType As String, ByVal subClassUse As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal includeNonWic As Boolean, ByVal userState As Object)
            ' Creates the completion delegate on first use.
            If (Me.GetBreastpumpIssueListItemsOperationCompleted Is Nothing) Then
                Me.GetBreastpumpIssueListItemsOperationCompleted = AddressOf Me.OnGetBreastpumpIssueListItemsOperationCompleted
            End If
            ' The argument order matches the blocking call exactly.
            Me.InvokeAsync("GetBreastpumpIssueListItems", New Object() {clinicIds, subClassType, subClassUse, fromDate, toDate, includeNonWic}, Me.GetBreastpumpIssueListItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetBreastpumpIssueListItemsOperationCompleted(ByVal arg As Object)
            ' Raises only when a handler is attached.
            If (Not (Me.GetBreastpumpIssueListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the base completion data for handlers.
                RaiseEvent GetBreastpumpIssueListItemsCompleted(Me, New GetBreastpumpIssueListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/BreastfeedingServices/GetBreastpumpIssueToBFCounselorsL"& _ 
            "istItems", RequestNamespace:="http://localhost/Wic.Services/BreastfeedingServices", ResponseNamespace:="http://localhost/Wic.Services/BreastfeedingServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetBreastpumpIssueToBFCounselorsListItems(ByVal clinicIds() As String, ByVal subClassUse As String, ByVal subClassType As String, ByVal fromDate As Date, ByVal ToDate As Date) As String
            ' Here subClassUse comes before subClassType, the reverse of
            ' GetBreastpumpIssueListItems, so swapping the two arguments at a call site compiles
            ' but sends each value in the other's place. The SOAP action on this method is split
            ' over two string pieces that join into one name.
            Dim results() As Object = Me.Invoke("GetBreastpumpIssueToBFCounselorsListItems", New Object() {clinicIds, subClassUse, subClassType, fromDate, ToDate})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetBreastpumpIssueToBFCounselorsListItems(ByVal clinicIds() As String, ByVal subClassUse As String, ByVal subClassType As String, ByVal fromDate As Date, ByVal ToDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start with the same argument order.
            Return Me.BeginInvoke("GetBreastpumpIssueToBFCounselorsListItems", New Object() {clinicIds, subClassUse, subClassType, fromDate, ToDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetBreastpumpIssueToBFCounselorsListItems(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the call begun by BeginGetBreastpumpIssueToBFCounselorsListItems.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetBreastpumpIssueToBFCounselorsListItemsAsync(ByVal clinicIds() As String, ByVal subClassUse As String, ByVal subClassType As String, ByVal fromDate As Date, ByVal ToDate As Date)
            ' Forwards with no userState.
            Me.GetBreastpumpIssueToBFCounselorsListItemsAsync(clinicIds, subClassUse, subClassType, fromDate, ToDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetBreastpumpIssueToBFCounselorsListItemsAsync(ByVal clinicIds() As String, ByVal subClassUse As String, ByVal subClassType As String, ByVal fromDate As Date, ByVal ToDate As Date, ByVal userState As Object)
            ' The delegate is built lazily and reused.
            If (Me.GetBreastpumpIssueToBFCounselorsListItemsOperationCompleted Is Nothing) Then
                Me.GetBreastpumpIssueToBFCounselorsListItemsOperationCompleted = AddressOf Me.OnGetBreastpumpIssueToBFCounselorsListItemsOperationCompleted
            End If
            ' Queues the request; the outcome arrives through
            ' GetBreastpumpIssueToBFCounselorsListItemsCompleted.
            Me.InvokeAsync("GetBreastpumpIssueToBFCounselorsListItems", New Object() {clinicIds, subClassUse, subClassType, fromDate, ToDate}, Me.GetBreastpumpIssueToBFCounselorsListItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetBreastpumpIssueToBFCounselorsListItemsOperationCompleted(ByVal arg As Object)
            ' Raises only if a handler exists.
            If (Not (Me.GetBreastpumpIssueToBFCounselorsListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the base completion data to handlers.
                RaiseEvent GetBreastpumpIssueToBFCounselorsListItemsCompleted(Me, New GetBreastpumpIssueToBFCounselorsListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/BreastfeedingServices/GetBreastpumpLoanedLocations", RequestNamespace:="http://localhost/Wic.Services/BreastfeedingServices", ResponseNamespace:="http://localhost/Wic.Services/BreastfeedingServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetBreastpumpLoanedLocations(ByVal selectedClinicIds() As String) As String
            ' The braces matter: they wrap the String array inside a one-element Object array.
            ' Because of array covariance, passing selectedClinicIds by itself would also compile,
            ' but then each clinic id would be sent as a separate argument.
            Dim results() As Object = Me.Invoke("GetBreastpumpLoanedLocations", New Object() {selectedClinicIds})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetBreastpumpLoanedLocations(ByVal selectedClinicIds() As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start; the same wrapping into a one-element array applies.
            Return Me.BeginInvoke("GetBreastpumpLoanedLocations", New Object() {selectedClinicIds}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetBreastpumpLoanedLocations(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns element 0 of the unwrapped reply.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetBreastpumpLoanedLocationsAsync(ByVal selectedClinicIds() As String)
            ' Forwards with a Nothing userState.
            Me.GetBreastpumpLoanedLocationsAsync(selectedClinicIds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetBreastpumpLoanedLocationsAsync(ByVal selectedClinicIds() As String, ByVal userState As Object)
            ' Creates the completion delegate once per instance.
            If (Me.GetBreastpumpLoanedLocationsOperationCompleted Is Nothing) Then
                Me.GetBreastpumpLoanedLocationsOperationCompleted = AddressOf Me.OnGetBreastpumpLoanedLocationsOperationCompleted
            End If
            ' The result comes back through GetBreastpumpLoanedLocationsCompleted.
            Me.InvokeAsync("GetBreastpumpLoanedLocations", New Object() {selectedClinicIds}, Me.GetBreastpumpLoanedLocationsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetBreastpumpLoanedLocationsOperationCompleted(ByVal arg As Object)
            ' No handler means no event.
            If (Not (Me.GetBreastpumpLoanedLocationsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the base completion data for handlers.
                RaiseEvent GetBreastpumpLoanedLocationsCompleted(Me, New GetBreastpumpLoanedLocationsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/BreastfeedingServices/GetBreastpumpReturnedToManufactur"& _ 
            "erListItems", RequestNamespace:="http://localhost/Wic.Services/BreastfeedingServices", ResponseNamespace:="http://localhost/Wic.Services/BreastfeedingServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetBreastpumpReturnedToManufacturerListItems(ByVal clinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date) As String
            ' Same argument shape as GetBFSupplyIssueListItems: a clinic array followed by a date
            ' range. The SOAP action is again built from two joined string pieces.
            Dim results() As Object = Me.Invoke("GetBreastpumpReturnedToManufacturerListItems", New Object() {clinicIds, fromDate, toDate})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetBreastpumpReturnedToManufacturerListItems(ByVal clinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start; pair with EndGetBreastpumpReturnedToManufacturerListItems.
            Return Me.BeginInvoke("GetBreastpumpReturnedToManufacturerListItems", New Object() {clinicIds, fromDate, toDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetBreastpumpReturnedToManufacturerListItems(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the call begun above and returns its String.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetBreastpumpReturnedToManufacturerListItemsAsync(ByVal clinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date)
            ' Forwards with no userState.
            Me.GetBreastpumpReturnedToManufacturerListItemsAsync(clinicIds, fromDate, toDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetBreastpumpReturnedToManufacturerListItemsAsync(ByVal clinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal userState As Object)
            ' The delegate is built on first use and reused afterwards.
            If (Me.GetBreastpumpReturnedToManufacturerListItemsOperationCompleted Is Nothing) Then
                Me.GetBreastpumpReturnedToManufacturerListItemsOperationCompleted = AddressOf Me.OnGetBreastpumpReturnedToManufacturerListItemsOperationCompleted
            End If
            ' Queues the request; the outcome arrives through
            ' GetBreastpumpReturnedToManufacturerListItemsCompleted.
            Me.InvokeAsync("GetBreastpumpReturnedToManufacturerListItems", New Object() {clinicIds, fromDate, toDate}, Me.GetBreastpumpReturnedToManufacturerListItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetBreastpumpReturnedToManufacturerListItemsOperationCompleted(ByVal arg As Object)
            ' Raises only when a handler is attached.
            If (Not (Me.GetBreastpumpReturnedToManufacturerListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the base completion data to handlers.
                RaiseEvent GetBreastpumpReturnedToManufacturerListItemsCompleted(Me, New GetBreastpumpReturnedToManufacturerListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Passes straight to the base class, which cancels the pending Async call that was
            ' started with this same userState object, unless that call has already completed.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether an address counts as a local development service, by looking only at
        ''' host and port. Examples: localhost on port 8080 gives True, localhost with no port under
        ''' http gives 80 and False, and a remote host on any port gives False.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing address, or the String.Empty reference itself, returns False here, so the
            ' Uri constructor below is never handed Nothing.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed address makes the Uri constructor throw UriFormatException,
            ' which propagates to the constructor or Url setter that called this method.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
