' Exposes twenty remote SOAP operations as ordinary methods on one client class. Each method sends
' its arguments as named XML elements and returns the one string the service sends back. Every
' operation has three forms: a blocking form through Invoke, a Begin/End pair through BeginInvoke
' and EndInvoke, and two XxxAsync overloads. The XxxAsync overloads pass a per-operation delegate,
' created on first use, to InvokeAsync, and its OnXxx target raises the matching Completed event.
' All forms of one operation share its name string and positional argument order, which select the
' attribute metadata and the element names sent. Url and UseDefaultCredentials are shadowed and
' share a private flag, so moving Url off a local development server, as judged by
' IsLocalFileSystemWebService, turns default credentials off unless a caller has set them.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace DirectDistributionServices
    
    ''' <summary>
    ''' Binds this class as a SOAP client to the "DirectDistributionServicesSoap" binding. The
    ''' binding namespace must match the one the service publishes, or the service will not
    ''' recognize requests. DebuggerStepThrough makes the debugger step over every member of the
    ''' class, so set breakpoints inside a member to stop there.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="DirectDistributionServicesSoap", [Namespace]:="http://tempuri.org/Wic.Services/DirectDistributionServices")>  _
    Public Class DirectDistributionServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Holds the callback that SearchAsync hands to InvokeAsync. It is created on the first
        ''' SearchAsync call and reused for every later one. Each field below follows the same
        ''' pattern for its own operation.
        ''' </summary>
        Private SearchOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Like the Search field, this delegate stays Nothing until GetGroceryItemsAsync first
        ''' runs. Each operation keeps its own field because the delegate decides which OnXxx
        ''' method, and so which Completed event, receives the outcome.
        ''' </summary>
        Private GetGroceryItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Used only by GetDIRFoodDistributedAsync. Pointing it at another operation's handler
        ''' would raise the wrong event with this operation's results.
        ''' </summary>
        Private GetDIRFoodDistributedOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The Reciept spelling in this private name matters only inside the class. What reaches
        ''' the service is the operation name string handed to InvokeAsync.
        ''' </summary>
        Private GetHeldRecieptsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Shares the Reciepts stem with the GetHeldReciepts field but is a separate delegate, so
        ''' saving and loading held receipts complete through different events.
        ''' </summary>
        Private SaveHeldRecieptsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Singular DeleteHeldReciept, matching the singular operation name, unlike the plural Get
        ''' and Save fields above it.
        ''' </summary>
        Private DeleteHeldRecieptOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveGroceryListTransOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion target for GetDistributionHistoryAsync. It remains Nothing on instances that
        ''' only use the blocking or Begin/End forms of the operation.
        ''' </summary>
        Private GetDistributionHistoryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetGroceryListDetailOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetGroceryListReceiptsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The active and complete inventory loads take the same argument but keep separate fields,
        ''' so one load's completion never reaches the other's event.
        ''' </summary>
        Private LoadCVBActiveInventoryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LoadCVBCompleteInventoryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveCVBInventoryOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The Instruments and InstrumentItems operations differ only by suffix. Each field must be
        ''' wired to its own OnXxx method inside its own Async overload.
        ''' </summary>
        Private LoadDirectDistributionFoodInstrumentsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LoadDirectDistributionFoodInstrumentItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LoadFoodInstrumentItemsHistoryOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Backs LoadDirectDistributionActiveUpcsAsync, an operation without parameters. The
        ''' delegate is still needed to carry the outcome back to the event.
        ''' </summary>
        Private LoadDirectDistributionActiveUpcsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveDirectDistributionRedeemedFoodItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The configuration get and save operations each hold one delegate, created on first use
        ''' and kept for the lifetime of the instance.
        ''' </summary>
        Private GetSystemConfigurationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveSystemConfigurationOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once a caller has set UseDefaultCredentials, or when the constructor found a URL
        ''' that is not a local development server. While it is False, pointing Url away from a
        ''' local development server turns default credentials off again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' The constructor leaves credentials at the base-class default unless the starting URL is
        ''' a local development server.
        ''' </summary>
        Public Sub New()
            ' Runs the base protocol constructor before the Url assignment below. That assignment
            ' reads MyBase.Url and may write MyBase.UseDefaultCredentials through the shadowed
            ' members, so the base state must already exist.
            MyBase.New
            ' No port is given, so the URL uses port 80, IsLocalFileSystemWebService returns
            ' False, and the Else branch runs. Callers targeting a real server must set Url after
            ' construction. This assignment goes through the shadowed setter. There MyBase.Url is
            ' still Nothing, so the local-server check is False and credentials are not touched.
            Me.Url = "http://localhost/wic.services/DirectDistributionServices.asmx"
            ' Reads the URL back through the shadowed getter, which returns MyBase.Url, so the
            ' check sees exactly what the setter just stored.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Goes through the shadowed setter, which also sets the explicit flag to True. The
                ' next line has to run after this one to put the flag back to False.
                Me.UseDefaultCredentials = true
                ' False here keeps the Url setter able to clear default credentials later, when
                ' the address moves from a local development server to another host. Swapping this
                ' line with the previous one would leave the flag True for good.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Marking the flag True keeps later Url changes from ever resetting credentials on
                ' this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Uses Shadows rather than Overrides. Code that holds this object through a
        ''' SoapHttpClientProtocol or WebClientProtocol reference sets the base Url directly and
        ''' skips the credential reset below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' Returns the base value directly. All the credential logic lives in the setter,
                ' so reads do nothing extra.
                Return MyBase.Url
            End Get
            Set
                ' This check must read MyBase.Url before the assignment below replaces it. Moving
                ' the assignment first would compare the new URL with itself. Credentials are
                ' cleared only when all three conditions hold: the old URL is a local development
                ' server, credentials were never set explicitly, and the new URL is not local.
                ' Example: localhost:8080 to a remote server clears them; localhost:8080 to
                ' localhost:9000 keeps them. Because AndAlso short-circuits, the new value is
                ' parsed only when the first two conditions are True.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes to MyBase so the explicit flag stays False. Going through
                    ' Me.UseDefaultCredentials would mark the setting as explicit and change later
                    ' Url behaviour.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The base Url is replaced only after the credential decision, which needed the
                ' old value.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Also uses Shadows. Setting the property through a base-class reference changes the
        ''' credentials but does not mark them explicit, so a later Url change can still clear them.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' Reads straight from the base. The explicit flag affects only later Url
                ' assignments, never what this getter returns.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The base value is written first and the flag second. Both happen on every set,
                ' even when the new value equals the one already held.
                MyBase.UseDefaultCredentials = value
                ' After any explicit set, even to False, later Url changes never touch
                ' credentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised from the completion callback of SearchAsync. The callback is posted through the
        ''' synchronization context captured when the call started, so in a UI application handlers
        ''' run on the thread that started the call. The other Completed events behave the same way
        ''' for their operations.
        ''' </summary>
        Public Event SearchCompleted As SearchCompletedEventHandler
        
        ''' <summary>
        ''' As with SearchCompleted, a handler counts only if it is attached by the time the call
        ''' completes. A handler added after GetGroceryItemsAsync starts but before the reply
        ''' arrives still receives it, because the subscriber check runs at completion.
        ''' </summary>
        Public Event GetGroceryItemsCompleted As GetGroceryItemsCompletedEventHandler
        
        ''' <summary>
        ''' Raised once per GetDIRFoodDistributedAsync call that completes, whether it succeeded,
        ''' failed or was cancelled, provided a handler is attached.
        ''' </summary>
        Public Event GetDIRFoodDistributedCompleted As GetDIRFoodDistributedCompletedEventHandler
        
        ''' <summary>
        ''' Handlers subscribe by this exact name, Reciepts spelling included, through Handles or
        ''' AddHandler.
        ''' </summary>
        Public Event GetHeldRecieptsCompleted As GetHeldRecieptsCompletedEventHandler
        
        Public Event SaveHeldRecieptsCompleted As SaveHeldRecieptsCompletedEventHandler
        
        ''' <summary>
        ''' Raised only for DeleteHeldRecieptAsync. The singular name sets it apart from the plural
        ''' Get and Save events above.
        ''' </summary>
        Public Event DeleteHeldRecieptCompleted As DeleteHeldRecieptCompletedEventHandler
        
        Public Event SaveGroceryListTransCompleted As SaveGroceryListTransCompletedEventHandler
        
        Public Event GetDistributionHistoryCompleted As GetDistributionHistoryCompletedEventHandler
        
        Public Event GetGroceryListDetailCompleted As GetGroceryListDetailCompletedEventHandler
        
        Public Event GetGroceryListReceiptsCompleted As GetGroceryListReceiptsCompletedEventHandler
        
        Public Event LoadCVBActiveInventoryCompleted As LoadCVBActiveInventoryCompletedEventHandler
        
        Public Event LoadCVBCompleteInventoryCompleted As LoadCVBCompleteInventoryCompletedEventHandler
        
        Public Event SaveCVBInventoryCompleted As SaveCVBInventoryCompletedEventHandler
        
        ''' <summary>
        ''' Distinct from LoadDirectDistributionFoodInstrumentItemsCompleted below. Each Async
        ''' method raises only its own event, so handlers for one never see the other's results.
        ''' </summary>
        Public Event LoadDirectDistributionFoodInstrumentsCompleted As LoadDirectDistributionFoodInstrumentsCompletedEventHandler
        
        Public Event LoadDirectDistributionFoodInstrumentItemsCompleted As LoadDirectDistributionFoodInstrumentItemsCompletedEventHandler
        
        Public Event LoadFoodInstrumentItemsHistoryCompleted As LoadFoodInstrumentItemsHistoryCompletedEventHandler
        
        Public Event LoadDirectDistributionActiveUpcsCompleted As LoadDirectDistributionActiveUpcsCompletedEventHandler
        
        Public Event SaveDirectDistributionRedeemedFoodItemsCompleted As SaveDirectDistributionRedeemedFoodItemsCompletedEventHandler
        
        ''' <summary>
        ''' Raised only through GetSystemConfigurationAsync, never by the blocking or Begin/End
        ''' forms of the same operation.
        ''' </summary>
        Public Event GetSystemConfigurationCompleted As GetSystemConfigurationCompletedEventHandler
        
        ''' <summary>
        ''' Like every event in this class, it is reached only through its operation's Async
        ''' overloads. SaveSystemConfiguration and its Begin/End pair never raise it.
        ''' </summary>
        Public Event SaveSystemConfigurationCompleted As SaveSystemConfigurationCompletedEventHandler
        
        ''' <summary>
        ''' The action URI and namespaces must match the service's description exactly. With the
        ''' Wrapped parameter style, each parameter name becomes the XML element name in the
        ''' request. Renaming a parameter here or in any other operation (for example LocactionId or
        ''' HeldRecieptXml) therefore changes the message the service receives.
        ''' CompressionSoapExtensionAttribute routes this operation through that SOAP extension.
        ''' Each method carries the attribute separately, so removing it from one method affects
        ''' only that operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/DirectDistributionServices/Search", RequestNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", ResponseNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function Search(ByVal HouseHoldID As String, ByVal GroceryListID As String, ByVal StateWicID As String, ByVal ParticipantLastName As String, ByVal ParticipantFirstName As String, ByVal ParticipantMI As String) As String
            ' The first argument must equal the name of this method, because the base class finds
            ' the attribute metadata by that name. The array must list the arguments in the same
            ' order as the parameters are declared.
            Dim results() As Object = Me.Invoke("Search", New Object() {HouseHoldID, GroceryListID, StateWicID, ParticipantLastName, ParticipantFirstName, ParticipantMI})
            ' results(0) holds the single return value. If the reply carries no value, the cast
            ' yields Nothing rather than an empty string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The request starts immediately. The caller must call EndSearch with the returned
        ''' IAsyncResult to get the result and any exception raised during the call.
        ''' </summary>
        Public Function BeginSearch(ByVal HouseHoldID As String, ByVal GroceryListID As String, ByVal StateWicID As String, ByVal ParticipantLastName As String, ByVal ParticipantFirstName As String, ByVal ParticipantMI As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array must match the one in the blocking Search element for element: six strings
            ' in declaration order. The callback runs when the request finishes, and asyncState
            ' comes back as the AsyncState of the returned IAsyncResult.
            Return Me.BeginInvoke("Search", New Object() {HouseHoldID, GroceryListID, StateWicID, ParticipantLastName, ParticipantFirstName, ParticipantMI}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks if the call has not finished yet. An error from the call is thrown here, not at
        ''' BeginSearch.
        ''' </summary>
        Public Function EndSearch(ByVal asyncResult As System.IAsyncResult) As String
            ' asyncResult must be the object that BeginSearch returned on this instance. EndInvoke
            ' then either throws the error captured during the call or returns the reply values.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same extraction as the blocking Search: element 0 cast to String, with Nothing
            ' passed through unchanged.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState. The Completed event then carries no token to tell apart
        ''' several Search calls running at once, and CancelAsync cannot single one of them out.
        ''' </summary>
        Public Overloads Sub SearchAsync(ByVal HouseHoldID As String, ByVal GroceryListID As String, ByVal StateWicID As String, ByVal ParticipantLastName As String, ByVal ParticipantFirstName As String, ByVal ParticipantMI As String)
            ' Keeps the delegate setup and the InvokeAsync call in one overload, so any change to
            ' the request happens in one place. Example: SearchAsync(h, g, s, l, f, m) runs
            ' exactly as SearchAsync(h, g, s, l, f, m, Nothing).
            Me.SearchAsync(HouseHoldID, GroceryListID, StateWicID, ParticipantLastName, ParticipantFirstName, ParticipantMI, Nothing)
        End Sub
        
        ''' <summary>
        ''' A non-null userState identifies this call for CancelAsync. It must not be in use by
        ''' another pending call on the same instance.
        ''' </summary>
        Public Overloads Sub SearchAsync(ByVal HouseHoldID As String, ByVal GroceryListID As String, ByVal StateWicID As String, ByVal ParticipantLastName As String, ByVal ParticipantFirstName As String, ByVal ParticipantMI As String, ByVal userState As Object)
            ' Created on first use and then reused by this instance. The delegate is bound to Me,
            ' so a completion raises this instance's event, not another client's.
            If (Me.SearchOperationCompleted Is Nothing) Then
                Me.SearchOperationCompleted = AddressOf Me.OnSearchOperationCompleted
            End If
            ' Returns without waiting. The outcome, including errors and cancellation, is
            ' delivered only through OnSearchOperationCompleted.
            Me.InvokeAsync("Search", New Object() {HouseHoldID, GroceryListID, StateWicID, ParticipantLastName, ParticipantFirstName, ParticipantMI}, Me.SearchOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' InvokeAsync hands this method the completion arguments after the request ends. It runs
        ''' for success, failure and cancellation alike, and its only job is to turn those arguments
        ''' into the typed SearchCompleted event.
        ''' </summary>
        Private Sub OnSearchOperationCompleted(ByVal arg As Object)
            ' SearchCompletedEvent is the hidden backing field VB generates for the
            ' SearchCompleted event. When nobody has subscribed, the result and any error are
            ' dropped silently.
            If (Not (Me.SearchCompletedEvent) Is Nothing) Then
                ' The base class supplies InvokeCompletedEventArgs as the callback argument. This
                ' narrowing cast from Object would throw InvalidCastException for anything else.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes through the full results array together with the error, the cancelled
                ' flag and the caller's userState. Handlers should check Error and Cancelled
                ' before using the result.
                RaiseEvent SearchCompleted(Me, New SearchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same binding settings as Search: the same request and response namespace, literal use
        ''' and wrapped style. Only the action URI differs, and it must end with the operation name
        ''' that GetGroceryItems passes to Invoke.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/DirectDistributionServices/GetGroceryItems", RequestNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", ResponseNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetGroceryItems(ByVal SerialNo As String, ByVal InventoryLocation As Integer) As String
            ' InventoryLocation is boxed as an Integer and always sent, including 0. An Integer
            ' value has no way to be omitted from the request.
            Dim results() As Object = Me.Invoke("GetGroceryItems", New Object() {SerialNo, InventoryLocation})
            ' Only results(0) is read, since the reply carries a single return value. A missing
            ' value comes back as Nothing.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetGroceryItems(ByVal SerialNo As String, ByVal InventoryLocation As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Carries SerialNo and the boxed InventoryLocation in the same two-slot order as the
            ' blocking call. Element names are matched to values by position.
            Return Me.BeginInvoke("GetGroceryItems", New Object() {SerialNo, InventoryLocation}, callback, asyncState)
        End Function
        
        Public Function EndGetGroceryItems(ByVal asyncResult As System.IAsyncResult) As String
            ' Errors from the asynchronous request surface here. asyncResult must be the one
            ' BeginGetGroceryItems returned.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetGroceryItemsAsync(ByVal SerialNo As String, ByVal InventoryLocation As Integer)
            ' Example: GetGroceryItemsAsync(serial, 3) runs as GetGroceryItemsAsync(serial, 3,
            ' Nothing), so its completion carries no userState.
            Me.GetGroceryItemsAsync(SerialNo, InventoryLocation, Nothing)
        End Sub
        
        Public Overloads Sub GetGroceryItemsAsync(ByVal SerialNo As String, ByVal InventoryLocation As Integer, ByVal userState As Object)
            ' Same first-use setup as SearchAsync, but with this operation's own field and
            ' handler.
            If (Me.GetGroceryItemsOperationCompleted Is Nothing) Then
                Me.GetGroceryItemsOperationCompleted = AddressOf Me.OnGetGroceryItemsOperationCompleted
            End If
            ' Returns as soon as the request is queued. InventoryLocation is boxed into the array
            ' just as in the blocking form.
            Me.InvokeAsync("GetGroceryItems", New Object() {SerialNo, InventoryLocation}, Me.GetGroceryItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetGroceryItemsOperationCompleted(ByVal arg As Object)
            ' With no handler at completion time, the reply, or the exception held in the
            ' completion arguments, is discarded without any trace.
            If (Not (Me.GetGroceryItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState pass straight through from the base completion
                ' arguments. Nothing is checked or transformed here.
                RaiseEvent GetGroceryItemsCompleted(Me, New GetGroceryItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Six request elements: fromDate, toDate, agencyId, serviceSiteId, IncludeDetail and
        ''' IncludeSummary, in that order. The dates are plain Strings, so the client sends whatever
        ''' text the caller built, and no date parsing or format check happens in this method.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/DirectDistributionServices/GetDIRFoodDistributed", RequestNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", ResponseNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetDIRFoodDistributed(ByVal fromDate As String, ByVal toDate As String, ByVal agencyId As String, ByVal serviceSiteId As String, ByVal IncludeDetail As Boolean, ByVal IncludeSummary As Boolean) As String
            ' The two Boolean flags are always sent, including False; they are never omitted from
            ' the request.
            Dim results() As Object = Me.Invoke("GetDIRFoodDistributed", New Object() {fromDate, toDate, agencyId, serviceSiteId, IncludeDetail, IncludeSummary})
            ' Returns the reply string unchanged, whatever combination of the two include flags
            ' was sent.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetDIRFoodDistributed(ByVal fromDate As String, ByVal toDate As String, ByVal agencyId As String, ByVal serviceSiteId As String, ByVal IncludeDetail As Boolean, ByVal IncludeSummary As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Values are matched to element names by position. Swapping IncludeDetail and
            ' IncludeSummary in this array would send each flag under the other's name.
            Return Me.BeginInvoke("GetDIRFoodDistributed", New Object() {fromDate, toDate, agencyId, serviceSiteId, IncludeDetail, IncludeSummary}, callback, asyncState)
        End Function
        
        Public Function EndGetDIRFoodDistributed(ByVal asyncResult As System.IAsyncResult) As String
            ' Same single-value extraction as the blocking form. Errors captured during the
            ' request are thrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetDIRFoodDistributedAsync(ByVal fromDate As String, ByVal toDate As String, ByVal agencyId As String, ByVal serviceSiteId As String, ByVal IncludeDetail As Boolean, ByVal IncludeSummary As Boolean)
            ' Example: GetDIRFoodDistributedAsync(f, t, a, s, True, False) runs as the
            ' seven-argument overload with userState Nothing.
            Me.GetDIRFoodDistributedAsync(fromDate, toDate, agencyId, serviceSiteId, IncludeDetail, IncludeSummary, Nothing)
        End Sub
        
        Public Overloads Sub GetDIRFoodDistributedAsync(ByVal fromDate As String, ByVal toDate As String, ByVal agencyId As String, ByVal serviceSiteId As String, ByVal IncludeDetail As Boolean, ByVal IncludeSummary As Boolean, ByVal userState As Object)
            ' Per-operation delegate, created on the first call and reused by every later call on
            ' this instance.
            If (Me.GetDIRFoodDistributedOperationCompleted Is Nothing) Then
                Me.GetDIRFoodDistributedOperationCompleted = AddressOf Me.OnGetDIRFoodDistributedOperationCompleted
            End If
            ' Queues the request with the same six positional values. The method returns before
            ' the service replies.
            Me.InvokeAsync("GetDIRFoodDistributed", New Object() {fromDate, toDate, agencyId, serviceSiteId, IncludeDetail, IncludeSummary}, Me.GetDIRFoodDistributedOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDIRFoodDistributedOperationCompleted(ByVal arg As Object)
            ' The outcome is dropped when nobody has subscribed to GetDIRFoodDistributedCompleted.
            If (Not (Me.GetDIRFoodDistributedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds the operation's own event-argument object from the base completion data
                ' and raises the event from the posted callback.
                RaiseEvent GetDIRFoodDistributedCompleted(Me, New GetDIRFoodDistributedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The Reciepts spelling in the action URI and in the operation name strings is part of the
        ''' contract with the service. Both must match what the service publishes, so changing the
        ''' spelling here alone would stop the call from matching.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/DirectDistributionServices/GetHeldReciepts", RequestNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", ResponseNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetHeldReciepts() As String
            ' New Object(-1) {} is a zero-length array, because -1 is its upper bound. The
            ' operation takes no parameters, but Invoke still needs an array rather than Nothing.
            Dim results() As Object = Me.Invoke("GetHeldReciepts", New Object(-1) {})
            ' The reply is the only value read, even though the request carried no parameters.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetHeldReciepts(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' No operation parameters, so only the callback and asyncState reach BeginInvoke,
            ' alongside the same empty array.
            Return Me.BeginInvoke("GetHeldReciepts", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetHeldReciepts(ByVal asyncResult As System.IAsyncResult) As String
            ' asyncResult must come from BeginGetHeldReciepts. Errors raised during the request
            ' are thrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetHeldRecieptsAsync()
            ' Forwards Nothing as userState. With no operation parameters, that is the only
            ' difference between the two overloads.
            Me.GetHeldRecieptsAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetHeldRecieptsAsync(ByVal userState As Object)
            ' The field is checked on each call but assigned only the first time.
            If (Me.GetHeldRecieptsOperationCompleted Is Nothing) Then
                Me.GetHeldRecieptsOperationCompleted = AddressOf Me.OnGetHeldRecieptsOperationCompleted
            End If
            ' Same zero-length array as the blocking form. InvokeAsync returns immediately.
            Me.InvokeAsync("GetHeldReciepts", New Object(-1) {}, Me.GetHeldRecieptsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetHeldRecieptsOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the held-receipt reply is thrown away.
            If (Not (Me.GetHeldRecieptsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the completion data through unchanged into the typed event arguments.
                RaiseEvent GetHeldRecieptsCompleted(Me, New GetHeldRecieptsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SaveHeldReciepts and DeleteHeldReciept both send one string under the same element name,
        ''' HeldRecieptXml. Only the action URI and the operation name tell the two apart.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/DirectDistributionServices/SaveHeldReciepts", RequestNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", ResponseNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveHeldReciepts(ByVal HeldRecieptXml As String) As String
            ' Sends the XML text exactly as given. This client does not check that it is well
            ' formed, so a malformed document fails on the service side.
            Dim results() As Object = Me.Invoke("SaveHeldReciepts", New Object() {HeldRecieptXml})
            ' The reply string is returned as is. Any meaning it carries is left to the caller.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveHeldReciepts(ByVal HeldRecieptXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same single-element array as the blocking form.
            Return Me.BeginInvoke("SaveHeldReciepts", New Object() {HeldRecieptXml}, callback, asyncState)
        End Function
        
        Public Function EndSaveHeldReciepts(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the save finishes if called early. Service or transport errors are
            ' thrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveHeldRecieptsAsync(ByVal HeldRecieptXml As String)
            ' Short overload. The completion of this call carries no userState.
            Me.SaveHeldRecieptsAsync(HeldRecieptXml, Nothing)
        End Sub
        
        Public Overloads Sub SaveHeldRecieptsAsync(ByVal HeldRecieptXml As String, ByVal userState As Object)
            ' Own delegate field, so a save's outcome goes to SaveHeldRecieptsCompleted and never
            ' to the GetHeldReciepts event.
            If (Me.SaveHeldRecieptsOperationCompleted Is Nothing) Then
                Me.SaveHeldRecieptsOperationCompleted = AddressOf Me.OnSaveHeldRecieptsOperationCompleted
            End If
            ' The XML text is queued inside the request element without any change by this method.
            Me.InvokeAsync("SaveHeldReciepts", New Object() {HeldRecieptXml}, Me.SaveHeldRecieptsOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveHeldRecieptsOperationCompleted(ByVal arg As Object)
            ' Checks only this operation's own event field. Subscribers to other operations are
            ' not involved.
            If (Not (Me.SaveHeldRecieptsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the four completion values in this operation's event-argument type.
                RaiseEvent SaveHeldRecieptsCompleted(Me, New SaveHeldRecieptsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Uses the singular DeleteHeldReciept name in both the action URI and the Invoke string.
        ''' The two must agree with each other and with the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/DirectDistributionServices/DeleteHeldReciept", RequestNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", ResponseNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function DeleteHeldReciept(ByVal HeldRecieptXml As String) As String
            ' Takes the same kind of XML string as SaveHeldReciepts, not a separate key, and
            ' returns the service's reply unchanged.
            Dim results() As Object = Me.Invoke("DeleteHeldReciept", New Object() {HeldRecieptXml})
            ' Returns whatever string the service sends back for the delete, or Nothing if no
            ' value came back.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginDeleteHeldReciept(ByVal HeldRecieptXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Positional array holding the one XML string, mirroring the blocking call.
            Return Me.BeginInvoke("DeleteHeldReciept", New Object() {HeldRecieptXml}, callback, asyncState)
        End Function
        
        Public Function EndDeleteHeldReciept(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the delete reply or throws the error captured during the asynchronous
            ' request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub DeleteHeldRecieptAsync(ByVal HeldRecieptXml As String)
            ' Short overload. CancelAsync cannot single out a delete started this way, since its
            ' userState is Nothing.
            Me.DeleteHeldRecieptAsync(HeldRecieptXml, Nothing)
        End Sub
        
        Public Overloads Sub DeleteHeldRecieptAsync(ByVal HeldRecieptXml As String, ByVal userState As Object)
            ' First-use delegate creation, specific to the delete operation.
            If (Me.DeleteHeldRecieptOperationCompleted Is Nothing) Then
                Me.DeleteHeldRecieptOperationCompleted = AddressOf Me.OnDeleteHeldRecieptOperationCompleted
            End If
            ' Returns at once. The result arrives only through DeleteHeldRecieptCompleted.
            Me.InvokeAsync("DeleteHeldReciept", New Object() {HeldRecieptXml}, Me.DeleteHeldRecieptOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteHeldRecieptOperationCompleted(ByVal arg As Object)
            ' No subscriber means the delete's outcome, including any error, is not reported
            ' anywhere.
            If (Not (Me.DeleteHeldRecieptCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteHeldRecieptCompleted(Me, New DeleteHeldRecieptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes one XML string under the element name RedeemGroceryListXml. The operation name
        ''' SaveGroceryListTrans differs from that element name, and both must stay exactly as
        ''' written.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/DirectDistributionServices/SaveGroceryListTrans", RequestNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", ResponseNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveGroceryListTrans(ByVal RedeemGroceryListXml As String) As String
            ' The redeemed grocery list travels as a single XML string parameter. The reply is
            ' returned as-is for the caller to interpret.
            Dim results() As Object = Me.Invoke("SaveGroceryListTrans", New Object() {RedeemGroceryListXml})
            ' Single return value, read from results(0).
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveGroceryListTrans(ByVal RedeemGroceryListXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same single value as the blocking form, in the same position.
            Return Me.BeginInvoke("SaveGroceryListTrans", New Object() {RedeemGroceryListXml}, callback, asyncState)
        End Function
        
        Public Function EndSaveGroceryListTrans(ByVal asyncResult As System.IAsyncResult) As String
            ' asyncResult must come from BeginSaveGroceryListTrans. Failures of the save are
            ' thrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveGroceryListTransAsync(ByVal RedeemGroceryListXml As String)
            ' Forwards with Nothing as userState.
            Me.SaveGroceryListTransAsync(RedeemGroceryListXml, Nothing)
        End Sub
        
        Public Overloads Sub SaveGroceryListTransAsync(ByVal RedeemGroceryListXml As String, ByVal userState As Object)
            ' Created once per instance, then reused by every later SaveGroceryListTransAsync
            ' call.
            If (Me.SaveGroceryListTransOperationCompleted Is Nothing) Then
                Me.SaveGroceryListTransOperationCompleted = AddressOf Me.OnSaveGroceryListTransOperationCompleted
            End If
            ' The grocery-list XML is queued unchanged. The call returns before the service
            ' answers.
            Me.InvokeAsync("SaveGroceryListTrans", New Object() {RedeemGroceryListXml}, Me.SaveGroceryListTransOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveGroceryListTransOperationCompleted(ByVal arg As Object)
            ' Without a handler on SaveGroceryListTransCompleted, the save's outcome is not
            ' surfaced.
            If (Not (Me.SaveGroceryListTransCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveGroceryListTransCompleted(Me, New SaveGroceryListTransCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SerialNo and the Integer DistributionItemID form a two-element request. It has the same
        ''' shape as GetGroceryItems, but the second element has a different name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/DirectDistributionServices/GetDistributionHistory", RequestNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", ResponseNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetDistributionHistory(ByVal SerialNo As String, ByVal DistributionItemID As Integer) As String
            ' Both arguments are always sent. A DistributionItemID of 0 is transmitted as 0, not
            ' left out.
            Dim results() As Object = Me.Invoke("GetDistributionHistory", New Object() {SerialNo, DistributionItemID})
            ' Returns the history reply as a string for the caller to interpret.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetDistributionHistory(ByVal SerialNo As String, ByVal DistributionItemID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Positions fix the element names: SerialNo first, DistributionItemID second.
            Return Me.BeginInvoke("GetDistributionHistory", New Object() {SerialNo, DistributionItemID}, callback, asyncState)
        End Function
        
        Public Function EndGetDistributionHistory(ByVal asyncResult As System.IAsyncResult) As String
            ' Same extraction as the blocking form. asyncResult must come from
            ' BeginGetDistributionHistory.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetDistributionHistoryAsync(ByVal SerialNo As String, ByVal DistributionItemID As Integer)
            ' Example: GetDistributionHistoryAsync(serial, 0) sends DistributionItemID 0 and
            ' completes with userState Nothing.
            Me.GetDistributionHistoryAsync(SerialNo, DistributionItemID, Nothing)
        End Sub
        
        Public Overloads Sub GetDistributionHistoryAsync(ByVal SerialNo As String, ByVal DistributionItemID As Integer, ByVal userState As Object)
            ' Per-operation delegate, set up only on the first call.
            If (Me.GetDistributionHistoryOperationCompleted Is Nothing) Then
                Me.GetDistributionHistoryOperationCompleted = AddressOf Me.OnGetDistributionHistoryOperationCompleted
            End If
            ' Boxes DistributionItemID into the array exactly as the blocking form does.
            Me.InvokeAsync("GetDistributionHistory", New Object() {SerialNo, DistributionItemID}, Me.GetDistributionHistoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDistributionHistoryOperationCompleted(ByVal arg As Object)
            ' The completion is dropped if GetDistributionHistoryCompleted has no subscriber.
            If (Not (Me.GetDistributionHistoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDistributionHistoryCompleted(Me, New GetDistributionHistoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' One SerialNo element, the same request shape as GetGroceryListReceipts that follows.
        ''' Only the operation name separates the two.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/DirectDistributionServices/GetGroceryListDetail", RequestNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", ResponseNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetGroceryListDetail(ByVal SerialNo As String) As String
            ' Swapping this name string with the one in GetGroceryListReceipts would silently call
            ' the other operation, because the argument arrays are identical.
            Dim results() As Object = Me.Invoke("GetGroceryListDetail", New Object() {SerialNo})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetGroceryListDetail(ByVal SerialNo As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same one-element array as the blocking form.
            Return Me.BeginInvoke("GetGroceryListDetail", New Object() {SerialNo}, callback, asyncState)
        End Function
        
        Public Function EndGetGroceryListDetail(ByVal asyncResult As System.IAsyncResult) As String
            ' Throws any error from the request. asyncResult must come from
            ' BeginGetGroceryListDetail.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetGroceryListDetailAsync(ByVal SerialNo As String)
            ' Forwards with Nothing as userState.
            Me.GetGroceryListDetailAsync(SerialNo, Nothing)
        End Sub
        
        Public Overloads Sub GetGroceryListDetailAsync(ByVal SerialNo As String, ByVal userState As Object)
            ' First-use delegate for the detail lookup only.
            If (Me.GetGroceryListDetailOperationCompleted Is Nothing) Then
                Me.GetGroceryListDetailOperationCompleted = AddressOf Me.OnGetGroceryListDetailOperationCompleted
            End If
            ' Queues the SerialNo request and returns at once.
            Me.InvokeAsync("GetGroceryListDetail", New Object() {SerialNo}, Me.GetGroceryListDetailOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetGroceryListDetailOperationCompleted(ByVal arg As Object)
            ' No handler means the detail reply is discarded.
            If (Not (Me.GetGroceryListDetailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetGroceryListDetailCompleted(Me, New GetGroceryListDetailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/DirectDistributionServices/GetGroceryListReceipts", RequestNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", ResponseNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetGroceryListReceipts(ByVal SerialNo As String) As String
            ' Same one-string array as GetGroceryListDetail. The operation name string alone
            ' decides which reply comes back.
            Dim results() As Object = Me.Invoke("GetGroceryListReceipts", New Object() {SerialNo})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetGroceryListReceipts(ByVal SerialNo As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Mirrors the blocking call's single SerialNo value.
            Return Me.BeginInvoke("GetGroceryListReceipts", New Object() {SerialNo}, callback, asyncState)
        End Function
        
        Public Function EndGetGroceryListReceipts(ByVal asyncResult As System.IAsyncResult) As String
            ' Errors captured during the receipts request are thrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetGroceryListReceiptsAsync(ByVal SerialNo As String)
            ' Forwards with Nothing as userState.
            Me.GetGroceryListReceiptsAsync(SerialNo, Nothing)
        End Sub
        
        Public Overloads Sub GetGroceryListReceiptsAsync(ByVal SerialNo As String, ByVal userState As Object)
            ' Own delegate, so receipts and detail completions never reach each other's events.
            If (Me.GetGroceryListReceiptsOperationCompleted Is Nothing) Then
                Me.GetGroceryListReceiptsOperationCompleted = AddressOf Me.OnGetGroceryListReceiptsOperationCompleted
            End If
            ' Returns before the receipts reply arrives.
            Me.InvokeAsync("GetGroceryListReceipts", New Object() {SerialNo}, Me.GetGroceryListReceiptsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetGroceryListReceiptsOperationCompleted(ByVal arg As Object)
            ' The reply is dropped when GetGroceryListReceiptsCompleted has no subscriber.
            If (Not (Me.GetGroceryListReceiptsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetGroceryListReceiptsCompleted(Me, New GetGroceryListReceiptsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes one Integer under the element name LocactionId, which LoadCVBCompleteInventory
        ''' shares.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/DirectDistributionServices/LoadCVBActiveInventory", RequestNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", ResponseNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function LoadCVBActiveInventory(ByVal LocactionId As Integer) As String
            ' LocactionId is the element name the service expects on the wire, so it must stay
            ' exactly as written.
            Dim results() As Object = Me.Invoke("LoadCVBActiveInventory", New Object() {LocactionId})
            ' Returns the active-inventory reply as a single string.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginLoadCVBActiveInventory(ByVal LocactionId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The LocactionId value is boxed just as in the blocking form.
            Return Me.BeginInvoke("LoadCVBActiveInventory", New Object() {LocactionId}, callback, asyncState)
        End Function
        
        Public Function EndLoadCVBActiveInventory(ByVal asyncResult As System.IAsyncResult) As String
            ' asyncResult must come from BeginLoadCVBActiveInventory. Errors are thrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub LoadCVBActiveInventoryAsync(ByVal LocactionId As Integer)
            ' Forwards with Nothing as userState.
            Me.LoadCVBActiveInventoryAsync(LocactionId, Nothing)
        End Sub
        
        Public Overloads Sub LoadCVBActiveInventoryAsync(ByVal LocactionId As Integer, ByVal userState As Object)
            ' Separate from the complete-inventory delegate, even though both operations take the
            ' same argument.
            If (Me.LoadCVBActiveInventoryOperationCompleted Is Nothing) Then
                Me.LoadCVBActiveInventoryOperationCompleted = AddressOf Me.OnLoadCVBActiveInventoryOperationCompleted
            End If
            ' Queues the request and returns at once.
            Me.InvokeAsync("LoadCVBActiveInventory", New Object() {LocactionId}, Me.LoadCVBActiveInventoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnLoadCVBActiveInventoryOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the active-inventory reply is discarded.
            If (Not (Me.LoadCVBActiveInventoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LoadCVBActiveInventoryCompleted(Me, New LoadCVBActiveInventoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same request shape as LoadCVBActiveInventory. Only the action URI and the operation name
        ''' differ, so each pair of strings must stay matched.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/DirectDistributionServices/LoadCVBCompleteInventory", RequestNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", ResponseNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function LoadCVBCompleteInventory(ByVal LocactionId As Integer) As String
            ' Example: LoadCVBCompleteInventory(5) sends LocactionId 5 to this operation, while
            ' LoadCVBActiveInventory(5) sends the same element to the other operation.
            Dim results() As Object = Me.Invoke("LoadCVBCompleteInventory", New Object() {LocactionId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginLoadCVBCompleteInventory(ByVal LocactionId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same boxed Integer in the same single slot as the blocking form.
            Return Me.BeginInvoke("LoadCVBCompleteInventory", New Object() {LocactionId}, callback, asyncState)
        End Function
        
        Public Function EndLoadCVBCompleteInventory(ByVal asyncResult As System.IAsyncResult) As String
            ' Errors captured during the request surface here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub LoadCVBCompleteInventoryAsync(ByVal LocactionId As Integer)
            ' Forwards with Nothing as userState.
            Me.LoadCVBCompleteInventoryAsync(LocactionId, Nothing)
        End Sub
        
        Public Overloads Sub LoadCVBCompleteInventoryAsync(ByVal LocactionId As Integer, ByVal userState As Object)
            ' First-use delegate for the complete-inventory load.
            If (Me.LoadCVBCompleteInventoryOperationCompleted Is Nothing) Then
                Me.LoadCVBCompleteInventoryOperationCompleted = AddressOf Me.OnLoadCVBCompleteInventoryOperationCompleted
            End If
            ' Returns before the service answers.
            Me.InvokeAsync("LoadCVBCompleteInventory", New Object() {LocactionId}, Me.LoadCVBCompleteInventoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnLoadCVBCompleteInventoryOperationCompleted(ByVal arg As Object)
            ' Dropped silently without a subscriber.
            If (Not (Me.LoadCVBCompleteInventoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LoadCVBCompleteInventoryCompleted(Me, New LoadCVBCompleteInventoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' dsXml, with a lowercase ml, is the element name for this operation.
        ''' SaveDirectDistributionRedeemedFoodItems and SaveSystemConfiguration use dsXML instead,
        ''' and because XML element names are case-sensitive, the two spellings are not
        ''' interchangeable.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/DirectDistributionServices/SaveCVBInventory", RequestNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", ResponseNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveCVBInventory(ByVal dsXml As String) As String
            ' dsXml is sent as one string element. Its size is limited only by the transport and
            ' the SOAP extension applied above.
            Dim results() As Object = Me.Invoke("SaveCVBInventory", New Object() {dsXml})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveCVBInventory(ByVal dsXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same single string as the blocking form.
            Return Me.BeginInvoke("SaveCVBInventory", New Object() {dsXml}, callback, asyncState)
        End Function
        
        Public Function EndSaveCVBInventory(ByVal asyncResult As System.IAsyncResult) As String
            ' Throws any failure of the inventory save here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveCVBInventoryAsync(ByVal dsXml As String)
            ' Forwards with Nothing as userState.
            Me.SaveCVBInventoryAsync(dsXml, Nothing)
        End Sub
        
        Public Overloads Sub SaveCVBInventoryAsync(ByVal dsXml As String, ByVal userState As Object)
            ' Own delegate, so the inventory save completes only through
            ' SaveCVBInventoryCompleted.
            If (Me.SaveCVBInventoryOperationCompleted Is Nothing) Then
                Me.SaveCVBInventoryOperationCompleted = AddressOf Me.OnSaveCVBInventoryOperationCompleted
            End If
            ' Queues the XML unchanged and returns at once.
            Me.InvokeAsync("SaveCVBInventory", New Object() {dsXml}, Me.SaveCVBInventoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveCVBInventoryOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the save's outcome is not reported.
            If (Not (Me.SaveCVBInventoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveCVBInventoryCompleted(Me, New SaveCVBInventoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action URI is split across two lines with &amp;. The joined value must still equal
        ''' ".../LoadDirectDistributionFoodInstruments" exactly. The same applies to the other split
        ''' action strings below.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/DirectDistributionServices/LoadDirectDistributionFoodIns"& _ 
            "truments", RequestNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", ResponseNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function LoadDirectDistributionFoodInstruments(ByVal householdID As String) As String
            ' householdID is written with a lowercase h here, while Search uses HouseHoldID. Each
            ' casing belongs to its own operation's message and must be kept.
            Dim results() As Object = Me.Invoke("LoadDirectDistributionFoodInstruments", New Object() {householdID})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginLoadDirectDistributionFoodInstruments(ByVal householdID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same single householdID value as the blocking form.
            Return Me.BeginInvoke("LoadDirectDistributionFoodInstruments", New Object() {householdID}, callback, asyncState)
        End Function
        
        Public Function EndLoadDirectDistributionFoodInstruments(ByVal asyncResult As System.IAsyncResult) As String
            ' asyncResult must come from BeginLoadDirectDistributionFoodInstruments.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub LoadDirectDistributionFoodInstrumentsAsync(ByVal householdID As String)
            ' Forwards with Nothing as userState.
            Me.LoadDirectDistributionFoodInstrumentsAsync(householdID, Nothing)
        End Sub
        
        Public Overloads Sub LoadDirectDistributionFoodInstrumentsAsync(ByVal householdID As String, ByVal userState As Object)
            ' Kept apart from the InstrumentItems delegate, so the two loads raise different
            ' events.
            If (Me.LoadDirectDistributionFoodInstrumentsOperationCompleted Is Nothing) Then
                Me.LoadDirectDistributionFoodInstrumentsOperationCompleted = AddressOf Me.OnLoadDirectDistributionFoodInstrumentsOperationCompleted
            End If
            ' Returns before the instrument list arrives.
            Me.InvokeAsync("LoadDirectDistributionFoodInstruments", New Object() {householdID}, Me.LoadDirectDistributionFoodInstrumentsOperationCompleted, userState)
        End Sub
        
        Private Sub OnLoadDirectDistributionFoodInstrumentsOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the instrument reply is discarded.
            If (Not (Me.LoadDirectDistributionFoodInstrumentsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LoadDirectDistributionFoodInstrumentsCompleted(Me, New LoadDirectDistributionFoodInstrumentsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/DirectDistributionServices/LoadDirectDistributionFoodIns"& _ 
            "trumentItems", RequestNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", ResponseNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function LoadDirectDistributionFoodInstrumentItems(ByVal foodInstrumentID As Integer) As String
            ' foodInstrumentID is an Integer and always goes into the request, 0 included, so it
            ' can never be left out.
            Dim results() As Object = Me.Invoke("LoadDirectDistributionFoodInstrumentItems", New Object() {foodInstrumentID})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginLoadDirectDistributionFoodInstrumentItems(ByVal foodInstrumentID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same boxed Integer in the same single position as the blocking call.
            Return Me.BeginInvoke("LoadDirectDistributionFoodInstrumentItems", New Object() {foodInstrumentID}, callback, asyncState)
        End Function
        
        Public Function EndLoadDirectDistributionFoodInstrumentItems(ByVal asyncResult As System.IAsyncResult) As String
            ' Errors from the items request are thrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub LoadDirectDistributionFoodInstrumentItemsAsync(ByVal foodInstrumentID As Integer)
            ' Forwards with Nothing as userState.
            Me.LoadDirectDistributionFoodInstrumentItemsAsync(foodInstrumentID, Nothing)
        End Sub
        
        Public Overloads Sub LoadDirectDistributionFoodInstrumentItemsAsync(ByVal foodInstrumentID As Integer, ByVal userState As Object)
            ' First-use delegate for the instrument-items load.
            If (Me.LoadDirectDistributionFoodInstrumentItemsOperationCompleted Is Nothing) Then
                Me.LoadDirectDistributionFoodInstrumentItemsOperationCompleted = AddressOf Me.OnLoadDirectDistributionFoodInstrumentItemsOperationCompleted
            End If
            ' Queues the request and returns at once.
            Me.InvokeAsync("LoadDirectDistributionFoodInstrumentItems", New Object() {foodInstrumentID}, Me.LoadDirectDistributionFoodInstrumentItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnLoadDirectDistributionFoodInstrumentItemsOperationCompleted(ByVal arg As Object)
            ' Dropped silently if LoadDirectDistributionFoodInstrumentItemsCompleted has no
            ' subscriber.
            If (Not (Me.LoadDirectDistributionFoodInstrumentItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LoadDirectDistributionFoodInstrumentItemsCompleted(Me, New LoadDirectDistributionFoodInstrumentItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/DirectDistributionServices/LoadFoodInstrumentItemsHist"& _ 
            "ory", RequestNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", ResponseNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function LoadFoodInstrumentItemsHistory(ByVal stateWicID As String) As String
            ' stateWicID starts lowercase here, but StateWicID is capitalised in Search. Because
            ' XML names are case-sensitive, each must keep its own form.
            Dim results() As Object = Me.Invoke("LoadFoodInstrumentItemsHistory", New Object() {stateWicID})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginLoadFoodInstrumentItemsHistory(ByVal stateWicID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same single stateWicID value as the blocking form.
            Return Me.BeginInvoke("LoadFoodInstrumentItemsHistory", New Object() {stateWicID}, callback, asyncState)
        End Function
        
        Public Function EndLoadFoodInstrumentItemsHistory(ByVal asyncResult As System.IAsyncResult) As String
            ' asyncResult must come from BeginLoadFoodInstrumentItemsHistory.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub LoadFoodInstrumentItemsHistoryAsync(ByVal stateWicID As String)
            ' Forwards with Nothing as userState.
            Me.LoadFoodInstrumentItemsHistoryAsync(stateWicID, Nothing)
        End Sub
        
        Public Overloads Sub LoadFoodInstrumentItemsHistoryAsync(ByVal stateWicID As String, ByVal userState As Object)
            ' Per-operation delegate, created only on the first call.
            If (Me.LoadFoodInstrumentItemsHistoryOperationCompleted Is Nothing) Then
                Me.LoadFoodInstrumentItemsHistoryOperationCompleted = AddressOf Me.OnLoadFoodInstrumentItemsHistoryOperationCompleted
            End If
            ' Returns before the history reply arrives.
            Me.InvokeAsync("LoadFoodInstrumentItemsHistory", New Object() {stateWicID}, Me.LoadFoodInstrumentItemsHistoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnLoadFoodInstrumentItemsHistoryOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the history reply is discarded.
            If (Not (Me.LoadFoodInstrumentItemsHistoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LoadFoodInstrumentItemsHistoryCompleted(Me, New LoadFoodInstrumentItemsHistoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action URI is split the same way as the FoodInstruments one. With no parameters, the
        ''' wrapped request contains only the operation's own element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/DirectDistributionServices/LoadDirectDistributionActiveU"& _ 
            "pcs", RequestNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", ResponseNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function LoadDirectDistributionActiveUpcs() As String
            ' Another operation with no parameters. The empty array is required here just as in
            ' GetHeldReciepts.
            Dim results() As Object = Me.Invoke("LoadDirectDistributionActiveUpcs", New Object(-1) {})
            ' The reply is the only value read from the results.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginLoadDirectDistributionActiveUpcs(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Passes an empty array, plus the callback and asyncState.
            Return Me.BeginInvoke("LoadDirectDistributionActiveUpcs", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndLoadDirectDistributionActiveUpcs(ByVal asyncResult As System.IAsyncResult) As String
            ' Errors captured during the request are thrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub LoadDirectDistributionActiveUpcsAsync()
            ' With no operation parameters, the only difference from the other overload is the
            ' Nothing userState.
            Me.LoadDirectDistributionActiveUpcsAsync(Nothing)
        End Sub
        
        Public Overloads Sub LoadDirectDistributionActiveUpcsAsync(ByVal userState As Object)
            ' First-use delegate for the active UPC load.
            If (Me.LoadDirectDistributionActiveUpcsOperationCompleted Is Nothing) Then
                Me.LoadDirectDistributionActiveUpcsOperationCompleted = AddressOf Me.OnLoadDirectDistributionActiveUpcsOperationCompleted
            End If
            ' Same empty array as the blocking form. Returns at once.
            Me.InvokeAsync("LoadDirectDistributionActiveUpcs", New Object(-1) {}, Me.LoadDirectDistributionActiveUpcsOperationCompleted, userState)
        End Sub
        
        Private Sub OnLoadDirectDistributionActiveUpcsOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the UPC reply is dropped.
            If (Not (Me.LoadDirectDistributionActiveUpcsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LoadDirectDistributionActiveUpcsCompleted(Me, New LoadDirectDistributionActiveUpcsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/DirectDistributionServices/SaveDirectDistributionRedeem"& _ 
            "edFoodItems", RequestNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", ResponseNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveDirectDistributionRedeemedFoodItems(ByVal dsXML As String) As String
            ' dsXML with a capital XML, which matches SaveSystemConfiguration but not dsXml in
            ' SaveCVBInventory.
            Dim results() As Object = Me.Invoke("SaveDirectDistributionRedeemedFoodItems", New Object() {dsXML})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveDirectDistributionRedeemedFoodItems(ByVal dsXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same single string in the same position as the blocking call.
            Return Me.BeginInvoke("SaveDirectDistributionRedeemedFoodItems", New Object() {dsXML}, callback, asyncState)
        End Function
        
        Public Function EndSaveDirectDistributionRedeemedFoodItems(ByVal asyncResult As System.IAsyncResult) As String
            ' Throws any failure of the redeemed-items save here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveDirectDistributionRedeemedFoodItemsAsync(ByVal dsXML As String)
            ' Forwards with Nothing as userState.
            Me.SaveDirectDistributionRedeemedFoodItemsAsync(dsXML, Nothing)
        End Sub
        
        Public Overloads Sub SaveDirectDistributionRedeemedFoodItemsAsync(ByVal dsXML As String, ByVal userState As Object)
            ' Own delegate, so this save's outcome reaches only its own event.
            If (Me.SaveDirectDistributionRedeemedFoodItemsOperationCompleted Is Nothing) Then
                Me.SaveDirectDistributionRedeemedFoodItemsOperationCompleted = AddressOf Me.OnSaveDirectDistributionRedeemedFoodItemsOperationCompleted
            End If
            ' Queues the XML unchanged and returns at once.
            Me.InvokeAsync("SaveDirectDistributionRedeemedFoodItems", New Object() {dsXML}, Me.SaveDirectDistributionRedeemedFoodItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveDirectDistributionRedeemedFoodItemsOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the save's outcome is not reported.
            If (Not (Me.SaveDirectDistributionRedeemedFoodItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveDirectDistributionRedeemedFoodItemsCompleted(Me, New SaveDirectDistributionRedeemedFoodItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/DirectDistributionServices/GetSystemConfiguration", RequestNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", ResponseNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetSystemConfiguration() As String
            ' The configuration reply arrives as one string and is not cached, so each call makes
            ' a new request to the service.
            Dim results() As Object = Me.Invoke("GetSystemConfiguration", New Object(-1) {})
            ' Only results(0) is read from the reply.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetSystemConfiguration(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Empty argument array, as in the blocking form.
            Return Me.BeginInvoke("GetSystemConfiguration", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetSystemConfiguration(ByVal asyncResult As System.IAsyncResult) As String
            ' asyncResult must come from BeginGetSystemConfiguration.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetSystemConfigurationAsync()
            ' Forwards with Nothing as userState.
            Me.GetSystemConfigurationAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetSystemConfigurationAsync(ByVal userState As Object)
            ' First-use delegate for the configuration read.
            If (Me.GetSystemConfigurationOperationCompleted Is Nothing) Then
                Me.GetSystemConfigurationOperationCompleted = AddressOf Me.OnGetSystemConfigurationOperationCompleted
            End If
            ' Returns before the configuration arrives.
            Me.InvokeAsync("GetSystemConfiguration", New Object(-1) {}, Me.GetSystemConfigurationOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSystemConfigurationOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the configuration reply is discarded.
            If (Not (Me.GetSystemConfigurationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSystemConfigurationCompleted(Me, New GetSystemConfigurationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/DirectDistributionServices/SaveSystemConfiguration", RequestNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", ResponseNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveSystemConfiguration(ByVal dsXML As String) As String
            ' Same dsXML element name and single-string shape as
            ' SaveDirectDistributionRedeemedFoodItems. Only the operation name differs.
            Dim results() As Object = Me.Invoke("SaveSystemConfiguration", New Object() {dsXML})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveSystemConfiguration(ByVal dsXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Mirrors the blocking call's single dsXML value.
            Return Me.BeginInvoke("SaveSystemConfiguration", New Object() {dsXML}, callback, asyncState)
        End Function
        
        Public Function EndSaveSystemConfiguration(ByVal asyncResult As System.IAsyncResult) As String
            ' Errors from the configuration save are thrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveSystemConfigurationAsync(ByVal dsXML As String)
            ' Forwards with Nothing as userState.
            Me.SaveSystemConfigurationAsync(dsXML, Nothing)
        End Sub
        
        Public Overloads Sub SaveSystemConfigurationAsync(ByVal dsXML As String, ByVal userState As Object)
            ' Own delegate for the configuration save, separate from the read's delegate.
            If (Me.SaveSystemConfigurationOperationCompleted Is Nothing) Then
                Me.SaveSystemConfigurationOperationCompleted = AddressOf Me.OnSaveSystemConfigurationOperationCompleted
            End If
            ' Queues the configuration XML and returns at once.
            Me.InvokeAsync("SaveSystemConfiguration", New Object() {dsXML}, Me.SaveSystemConfigurationOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveSystemConfigurationOperationCompleted(ByVal arg As Object)
            ' Dropped silently if SaveSystemConfigurationCompleted has no subscriber.
            If (Not (Me.SaveSystemConfigurationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveSystemConfigurationCompleted(Me, New SaveSystemConfigurationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base method. It affects only the XxxAsync call started with a userState
        ''' equal to the argument.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Only forwards, so calling CancelAsync through a base-class reference behaves the
            ' same. The short XxxAsync overloads pass Nothing as userState, so only calls started
            ' with a caller-chosen userState can be picked out here.
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Returning False for Nothing lets the constructor's first Url assignment pass,
            ' because MyBase.Url has no value yet at that point.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' A missing URL never counts as local, so in the Url setter an unset old value
                ' never triggers the credential reset.
                Return false
            End If
            ' A relative or malformed URL makes the Uri constructor throw UriFormatException here.
            ' When called from the Url setter, that exception is thrown before the base Url
            ' changes.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Port reflects the scheme's default when the URL gives none: 80 for http, 443 for
            ' https. A URL without an explicit port therefore never counts as local.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' Both conditions must hold. Any other host, or any port below 1024, falls through
                ' to False.
                Return true
            End If
            ' Reached for every URL that is present but not a localhost address on port 1024 or
            ' above.
            Return false
        End Function
    End Class
    
End Namespace
