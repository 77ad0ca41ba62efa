' Wraps a SOAP web service of twenty operations in a client class derived from
' SoapHttpClientProtocol. Every operation takes string, integer or Boolean arguments and returns
' one string. Each operation is offered as a blocking call, a Begin/End pair and two Async
' overloads whose outcome arrives through a matching Completed event. All variants of one
' operation pass the same operation name and argument array to the base class. The base class
' turns them into a wrapped, literal SOAP request and returns the response as an object array
' whose first slot is the result. Completion delegates are created lazily into per-operation
' fields. The Url and UseDefaultCredentials properties share a flag that decides whether changing
' the URL must turn default credentials off.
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
    ''' The binding attribute names the SOAP binding and XML namespace of the service. Each method's
    ''' SoapDocumentMethodAttribute repeats that namespace for request and response, so a namespace
    ''' change has to be made in every one of those places together. DesignerCategory("code") makes
    ''' the IDE open the class in code view rather than a designer. DebuggerStepThrough makes
    ''' stepping from calling code pass over these members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="DirectDistributionServicesSoap", [Namespace]:="http://tempuri.org/Wic.Services/DirectDistributionServices")>  _
    Public Class DirectDistributionServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Delegate handed to InvokeAsync for Search. It stays Nothing until the first SearchAsync
        ''' call and is then reused by every later call on this instance. As a result, each
        ''' asynchronous Search completion is routed to OnSearchOperationCompleted.
        ''' </summary>
        Private SearchOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for GetGroceryItemsAsync, set on its first call and pointed at
        ''' OnGetGroceryItemsOperationCompleted from then on.
        ''' </summary>
        Private GetGroceryItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Same role for GetDIRFoodDistributedAsync; it remains Nothing until that method first
        ''' runs on this proxy.
        ''' </summary>
        Private GetDIRFoodDistributedOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for GetHeldRecieptsAsync, created by the userState overload the
        ''' first time it is called.
        ''' </summary>
        Private GetHeldRecieptsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for SaveHeldRecieptsAsync. One instance serves every pending save on
        ''' this proxy, and those saves are told apart only by their userState.
        ''' </summary>
        Private SaveHeldRecieptsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for DeleteHeldRecieptAsync. It is kept separate from the save
        ''' delegate so each operation raises its own event.
        ''' </summary>
        Private DeleteHeldRecieptOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for SaveGroceryListTransAsync, reused by every later call once
        ''' assigned.
        ''' </summary>
        Private SaveGroceryListTransOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for GetDistributionHistoryAsync; Nothing until the first
        ''' asynchronous history request.
        ''' </summary>
        Private GetDistributionHistoryOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for GetGroceryListDetailAsync, routing finished calls to
        ''' OnGetGroceryListDetailOperationCompleted.
        ''' </summary>
        Private GetGroceryListDetailOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for GetGroceryListReceiptsAsync, distinct from the detail delegate
        ''' even though both operations take the same argument.
        ''' </summary>
        Private GetGroceryListReceiptsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for LoadCVBActiveInventoryAsync.
        ''' </summary>
        Private LoadCVBActiveInventoryOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for LoadCVBCompleteInventoryAsync. It is kept apart from the
        ''' active-inventory one so each load raises only its own event.
        ''' </summary>
        Private LoadCVBCompleteInventoryOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for SaveCVBInventoryAsync, assigned lazily like the others.
        ''' </summary>
        Private SaveCVBInventoryOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for LoadDirectDistributionFoodInstrumentsAsync.
        ''' </summary>
        Private LoadDirectDistributionFoodInstrumentsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for LoadDirectDistributionFoodInstrumentItemsAsync, separate from
        ''' the instruments delegate above.
        ''' </summary>
        Private LoadDirectDistributionFoodInstrumentItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for LoadFoodInstrumentItemsHistoryAsync.
        ''' </summary>
        Private LoadFoodInstrumentItemsHistoryOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for LoadDirectDistributionActiveUpcsAsync, created by its userState
        ''' overload on first use.
        ''' </summary>
        Private LoadDirectDistributionActiveUpcsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for SaveDirectDistributionRedeemedFoodItemsAsync.
        ''' </summary>
        Private SaveDirectDistributionRedeemedFoodItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for GetSystemConfigurationAsync.
        ''' </summary>
        Private GetSystemConfigurationOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for SaveSystemConfigurationAsync, the last of the twenty
        ''' per-operation delegates.
        ''' </summary>
        Private SaveSystemConfigurationOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only when the constructor itself switched default credentials on because the
        ''' starting URL was local. Any assignment through this class's UseDefaultCredentials, or a
        ''' non-local starting URL, leaves it True, and nothing after construction sets it back to
        ''' False. The Url setter reads it to decide whether it may clear those credentials.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            ' The base constructor runs first so the base protocol exists before the shadowed Url
            ' setter below reads MyBase.Url.
            MyBase.New
            ' This goes through this class's shadowed Url setter, not the base property directly.
            ' The default endpoint is localhost with no port written, so Uri reports port 80 and
            ' IsLocalFileSystemWebService returns False. The Else branch then runs and default
            ' credentials stay as the base class has them.
            Me.Url = "http://localhost/Wic.Services/DirectDistributionServices.asmx"
            ' Example: an endpoint on localhost at port 8080 passes the check, because 8080 is at
            ' least 1024 and the host matches, so the proxy sends the process's default
            ' credentials. An endpoint on localhost with no port reports 80 and does not pass.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Assigning through the shadowed property also sets the flag to True as a side
                ' effect, which is why the next line has to come after this one.
                Me.UseDefaultCredentials = true
                ' Resets the flag so the credentials just enabled count as implicit. If this line
                ' were placed above the previous one, the setter would overwrite it to True, and a
                ' later switch to a remote URL would keep sending default credentials.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' With a non-local starting URL the flag is True, so later Url changes never alter
                ' UseDefaultCredentials on their own; the caller decides.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' This shadows the base Url rather than overriding it. The credential rule below therefore
        ''' applies only when the proxy is reached through a variable of this class's type; code
        ''' holding it as SoapHttpClientProtocol writes the base Url directly.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Default credentials are cleared only when all three hold: the old URL was local,
                ' the credentials were enabled implicitly by the constructor, and the new URL is
                ' not local. Example: constructed against localhost:8080 and then pointed at a
                ' remote host, the proxy stops sending default credentials; pointed at
                ' localhost:9000 instead, it keeps them. AndAlso short-circuits, so the new value
                ' is parsed only when the first two conditions hold.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly, so this automatic change does not mark
                    ' the credentials as chosen by the caller.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new value is stored after the check in every case. The old URL has to be
                ' read from MyBase before this line replaces it.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' This also shadows the base member. Any assignment through it, even one that repeats the
        ''' current value, marks the credentials as chosen by the caller, which permanently stops
        ''' the Url setter's automatic clearing for this instance.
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
        Public Event SearchCompleted As SearchCompletedEventHandler
        
        '''<remarks/>
        Public Event GetGroceryItemsCompleted As GetGroceryItemsCompletedEventHandler
        
        '''<remarks/>
        Public Event GetDIRFoodDistributedCompleted As GetDIRFoodDistributedCompletedEventHandler
        
        '''<remarks/>
        Public Event GetHeldRecieptsCompleted As GetHeldRecieptsCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveHeldRecieptsCompleted As SaveHeldRecieptsCompletedEventHandler
        
        '''<remarks/>
        Public Event DeleteHeldRecieptCompleted As DeleteHeldRecieptCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveGroceryListTransCompleted As SaveGroceryListTransCompletedEventHandler
        
        '''<remarks/>
        Public Event GetDistributionHistoryCompleted As GetDistributionHistoryCompletedEventHandler
        
        '''<remarks/>
        Public Event GetGroceryListDetailCompleted As GetGroceryListDetailCompletedEventHandler
        
        '''<remarks/>
        Public Event GetGroceryListReceiptsCompleted As GetGroceryListReceiptsCompletedEventHandler
        
        '''<remarks/>
        Public Event LoadCVBActiveInventoryCompleted As LoadCVBActiveInventoryCompletedEventHandler
        
        '''<remarks/>
        Public Event LoadCVBCompleteInventoryCompleted As LoadCVBCompleteInventoryCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveCVBInventoryCompleted As SaveCVBInventoryCompletedEventHandler
        
        '''<remarks/>
        Public Event LoadDirectDistributionFoodInstrumentsCompleted As LoadDirectDistributionFoodInstrumentsCompletedEventHandler
        
        '''<remarks/>
        Public Event LoadDirectDistributionFoodInstrumentItemsCompleted As LoadDirectDistributionFoodInstrumentItemsCompletedEventHandler
        
        '''<remarks/>
        Public Event LoadFoodInstrumentItemsHistoryCompleted As LoadFoodInstrumentItemsHistoryCompletedEventHandler
        
        '''<remarks/>
        Public Event LoadDirectDistributionActiveUpcsCompleted As LoadDirectDistributionActiveUpcsCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveDirectDistributionRedeemedFoodItemsCompleted As SaveDirectDistributionRedeemedFoodItemsCompletedEventHandler
        
        '''<remarks/>
        Public Event GetSystemConfigurationCompleted As GetSystemConfigurationCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveSystemConfigurationCompleted As SaveSystemConfigurationCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/DirectDistributionServices/Search", RequestNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", ResponseNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function Search(ByVal HouseHoldID As String, ByVal GroceryListID As String, ByVal StateWicID As String, ByVal ParticipantLastName As String, ByVal ParticipantFirstName As String, ByVal ParticipantMI As String) As String
            ' Invoke finds the proxy method named by its first argument, this one, and uses that
            ' method's SOAP attributes and parameter names to build the request. The six strings
            ' go in signature order, and each becomes a child of the Search wrapper element named
            ' after its parameter, so renaming a parameter changes the XML sent. The call blocks
            ' until the reply arrives, and a SOAP fault or transport failure surfaces as an
            ' exception thrown from Invoke.
            Dim results() As Object = Me.Invoke("Search", New Object() {HouseHoldID, GroceryListID, StateWicID, ParticipantLastName, ParticipantFirstName, ParticipantMI})
            ' The reply's return value sits in the first slot of the array. CType turns a missing
            ' result into Nothing rather than failing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSearch(ByVal HouseHoldID As String, ByVal GroceryListID As String, ByVal StateWicID As String, ByVal ParticipantLastName As String, ByVal ParticipantFirstName As String, ByVal ParticipantMI As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking and returns at once. The caller must later
            ' pass the returned IAsyncResult to EndSearch, and asyncState comes back on that
            ' IAsyncResult for the callback to read.
            Return Me.BeginInvoke("Search", New Object() {HouseHoldID, GroceryListID, StateWicID, ParticipantLastName, ParticipantFirstName, ParticipantMI}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSearch(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits for the call started by BeginSearch if it has not finished yet and
            ' rethrows any failure from it. Error handling for the Begin/End path therefore
            ' belongs around this call, not around BeginSearch.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SearchAsync(ByVal HouseHoldID As String, ByVal GroceryListID As String, ByVal StateWicID As String, ByVal ParticipantLastName As String, ByVal ParticipantFirstName As String, ByVal ParticipantMI As String)
            ' Forwards with a Nothing userState, so handlers of SearchCompleted see Nothing in
            ' UserState for calls made through this overload.
            Me.SearchAsync(HouseHoldID, GroceryListID, StateWicID, ParticipantLastName, ParticipantFirstName, ParticipantMI, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SearchAsync(ByVal HouseHoldID As String, ByVal GroceryListID As String, ByVal StateWicID As String, ByVal ParticipantLastName As String, ByVal ParticipantFirstName As String, ByVal ParticipantMI As String, ByVal userState As Object)
            ' Builds the completion delegate once per proxy instance; later calls reuse the same
            ' object.
            If (Me.SearchOperationCompleted Is Nothing) Then
                Me.SearchOperationCompleted = AddressOf Me.OnSearchOperationCompleted
            End If
            ' InvokeAsync sends the request in the background and, when it ends, posts the
            ' completion delegate through the synchronization context current at this call. On a
            ' UI thread, SearchCompleted handlers therefore run back on that thread. userState
            ' travels unchanged to the event arguments and is also what CancelAsync matches on.
            Me.InvokeAsync("Search", New Object() {HouseHoldID, GroceryListID, StateWicID, ParticipantLastName, ParticipantFirstName, ParticipantMI}, Me.SearchOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The argument is typed Object because SendOrPostCallback is untyped. The cast below
        ''' relies on InvokeAsync supplying an InvokeCompletedEventArgs.
        ''' </summary>
        Private Sub OnSearchOperationCompleted(ByVal arg As Object)
            ' SearchCompletedEvent is the hidden delegate field VB creates for the SearchCompleted
            ' event. When no handler is attached, the result, including any error, is dropped
            ' without being reported anywhere.
            If (Not (Me.SearchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies Results, Error, Cancelled and UserState into the operation-specific
                ' argument type; the order of the four values must match that type's constructor.
                RaiseEvent SearchCompleted(Me, New SearchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/DirectDistributionServices/GetGroceryItems", RequestNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", ResponseNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetGroceryItems(ByVal SerialNo As String, ByVal InventoryLocation As Integer) As String
            ' SerialNo goes out as a string element and InventoryLocation as an integer element.
            ' The integer is boxed into the object array, and positions must follow the method
            ' signature because Invoke reads parameter metadata from it.
            Dim results() As Object = Me.Invoke("GetGroceryItems", New Object() {SerialNo, InventoryLocation})
            ' Only the return value is read; this operation has no out parameters, so the array
            ' carries nothing else of use.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetGroceryItems(ByVal SerialNo As String, ByVal InventoryLocation As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Passes the name of the blocking method so the base class reads that method's
            ' attributes. The Begin, End and Async variants carry no SOAP attributes of their own.
            Return Me.BeginInvoke("GetGroceryItems", New Object() {SerialNo, InventoryLocation}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetGroceryItems(ByVal asyncResult As System.IAsyncResult) As String
            ' The IAsyncResult must be the one returned by BeginGetGroceryItems on this proxy; the
            ' result is unpacked from slot zero as in the blocking call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetGroceryItemsAsync(ByVal SerialNo As String, ByVal InventoryLocation As Integer)
            ' Convenience overload; the integer location is passed through unchanged with a
            ' Nothing userState.
            Me.GetGroceryItemsAsync(SerialNo, InventoryLocation, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetGroceryItemsAsync(ByVal SerialNo As String, ByVal InventoryLocation As Integer, ByVal userState As Object)
            If (Me.GetGroceryItemsOperationCompleted Is Nothing) Then
                Me.GetGroceryItemsOperationCompleted = AddressOf Me.OnGetGroceryItemsOperationCompleted
            End If
            ' Same argument array as the blocking call, so the asynchronous and blocking requests
            ' are identical on the wire.
            Me.InvokeAsync("GetGroceryItems", New Object() {SerialNo, InventoryLocation}, Me.GetGroceryItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetGroceryItemsOperationCompleted(ByVal arg As Object)
            ' Without a GetGroceryItemsCompleted handler, a finished asynchronous call leaves no
            ' trace.
            If (Not (Me.GetGroceryItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event is raised inside the posted callback, so handlers run in the context
                ' InvokeAsync captured when the call was started.
                RaiseEvent GetGroceryItemsCompleted(Me, New GetGroceryItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/DirectDistributionServices/GetDIRFoodDistribut"& _ 
            "ed", RequestNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", ResponseNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetDIRFoodDistributed(ByVal fromDate As String, ByVal toDate As String, ByVal agencyId As String, ByVal serviceSiteId As String, ByVal IncludeDetail As Boolean, ByVal IncludeSummary As Boolean) As String
            ' fromDate and toDate are plain strings, so this proxy applies no date formatting or
            ' validation; the caller's text is sent as is. The two Boolean flags are serialized as
            ' xs:boolean values in the same request, after agencyId and serviceSiteId.
            Dim results() As Object = Me.Invoke("GetDIRFoodDistributed", New Object() {fromDate, toDate, agencyId, serviceSiteId, IncludeDetail, IncludeSummary})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetDIRFoodDistributed(ByVal fromDate As String, ByVal toDate As String, ByVal agencyId As String, ByVal serviceSiteId As String, ByVal IncludeDetail As Boolean, ByVal IncludeSummary As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' All six arguments, including both flags, must be supplied again here; nothing is
            ' remembered from earlier calls.
            Return Me.BeginInvoke("GetDIRFoodDistributed", New Object() {fromDate, toDate, agencyId, serviceSiteId, IncludeDetail, IncludeSummary}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetDIRFoodDistributed(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A fault raised by the service for this report comes back as an exception from this
            ' call, not as a special return value.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetDIRFoodDistributedAsync(ByVal fromDate As String, ByVal toDate As String, ByVal agencyId As String, ByVal serviceSiteId As String, ByVal IncludeDetail As Boolean, ByVal IncludeSummary As Boolean)
            ' The seven-argument overload below does the work; this one only supplies a Nothing
            ' userState.
            Me.GetDIRFoodDistributedAsync(fromDate, toDate, agencyId, serviceSiteId, IncludeDetail, IncludeSummary, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetDIRFoodDistributedAsync(ByVal fromDate As String, ByVal toDate As String, ByVal agencyId As String, ByVal serviceSiteId As String, ByVal IncludeDetail As Boolean, ByVal IncludeSummary As Boolean, ByVal userState As Object)
            ' The delegate field is checked and set without locking, so the first asynchronous
            ' calls made at the same moment from several threads may each build a delegate; each
            ' one points at the same handler.
            If (Me.GetDIRFoodDistributedOperationCompleted Is Nothing) Then
                Me.GetDIRFoodDistributedOperationCompleted = AddressOf Me.OnGetDIRFoodDistributedOperationCompleted
            End If
            ' The Booleans are boxed into the argument array just as in the blocking path.
            Me.InvokeAsync("GetDIRFoodDistributed", New Object() {fromDate, toDate, agencyId, serviceSiteId, IncludeDetail, IncludeSummary}, Me.GetDIRFoodDistributedOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDIRFoodDistributedOperationCompleted(ByVal arg As Object)
            ' The hidden field GetDIRFoodDistributedCompletedEvent is Nothing until a handler is
            ' added with AddHandler or Handles.
            If (Not (Me.GetDIRFoodDistributedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive this proxy as the sender, so one handler can serve several
                ' proxy instances and tell them apart.
                RaiseEvent GetDIRFoodDistributedCompleted(Me, New GetDIRFoodDistributedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/DirectDistributionServices/GetHeldReciepts", RequestNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", ResponseNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetHeldReciepts() As String
            ' The operation takes no input, so an empty argument array with upper bound -1 is
            ' passed. The request still carries a wrapper element named after the operation.
            Dim results() As Object = Me.Invoke("GetHeldReciepts", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetHeldReciepts(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Only the callback and state are needed because the operation has no parameters.
            Return Me.BeginInvoke("GetHeldReciepts", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetHeldReciepts(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The returned string is handed back unparsed; interpreting its content is left to the
            ' caller.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetHeldRecieptsAsync()
            ' Parameterless convenience form; it only adds a Nothing userState.
            Me.GetHeldRecieptsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetHeldRecieptsAsync(ByVal userState As Object)
            If (Me.GetHeldRecieptsOperationCompleted Is Nothing) Then
                Me.GetHeldRecieptsOperationCompleted = AddressOf Me.OnGetHeldRecieptsOperationCompleted
            End If
            ' The empty argument array is passed here too, matching the blocking call.
            Me.InvokeAsync("GetHeldReciepts", New Object(-1) {}, Me.GetHeldRecieptsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetHeldRecieptsOperationCompleted(ByVal arg As Object)
            ' GetHeldRecieptsCompletedEvent being Nothing means no subscriber, and the result is
            ' then discarded.
            If (Not (Me.GetHeldRecieptsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers read the string through the event arguments built here from the base
                ' class's results.
                RaiseEvent GetHeldRecieptsCompleted(Me, New GetHeldRecieptsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/DirectDistributionServices/SaveHeldReciepts", RequestNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", ResponseNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function SaveHeldReciepts(ByVal HeldRecieptXml As String) As String
            ' HeldRecieptXml is sent as the text of one string element, so the serializer escapes
            ' its markup characters instead of inserting child nodes; the service receives the
            ' same text.
            Dim results() As Object = Me.Invoke("SaveHeldReciepts", New Object() {HeldRecieptXml})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveHeldReciepts(ByVal HeldRecieptXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same single argument as the blocking save.
            Return Me.BeginInvoke("SaveHeldReciepts", New Object() {HeldRecieptXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveHeldReciepts(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The service's reply string is returned as is; a failed save that the service reports
            ' as a fault throws here instead.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveHeldRecieptsAsync(ByVal HeldRecieptXml As String)
            ' Delegates to the two-argument overload with no userState.
            Me.SaveHeldRecieptsAsync(HeldRecieptXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveHeldRecieptsAsync(ByVal HeldRecieptXml As String, ByVal userState As Object)
            If (Me.SaveHeldRecieptsOperationCompleted Is Nothing) Then
                Me.SaveHeldRecieptsOperationCompleted = AddressOf Me.OnSaveHeldRecieptsOperationCompleted
            End If
            ' With no SaveHeldRecieptsCompleted handler attached, the caller never learns whether
            ' the save succeeded.
            Me.InvokeAsync("SaveHeldReciepts", New Object() {HeldRecieptXml}, Me.SaveHeldRecieptsOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveHeldRecieptsOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveHeldRecieptsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed through untouched, so handlers must check them
                ' before using the result.
                RaiseEvent SaveHeldRecieptsCompleted(Me, New SaveHeldRecieptsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/DirectDistributionServices/DeleteHeldReciept", RequestNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", ResponseNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function DeleteHeldReciept(ByVal HeldRecieptXml As String) As String
            ' Takes the same single XML-text parameter as SaveHeldReciepts but names its own
            ' operation, so the two requests differ only in SOAP action and wrapper element.
            Dim results() As Object = Me.Invoke("DeleteHeldReciept", New Object() {HeldRecieptXml})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteHeldReciept(ByVal HeldRecieptXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the delete without blocking; EndDeleteHeldReciept must be called to observe
            ' its outcome.
            Return Me.BeginInvoke("DeleteHeldReciept", New Object() {HeldRecieptXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteHeldReciept(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteHeldRecieptAsync(ByVal HeldRecieptXml As String)
            ' No userState is attached, so cancellation cannot single this call out.
            Me.DeleteHeldRecieptAsync(HeldRecieptXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteHeldRecieptAsync(ByVal HeldRecieptXml As String, ByVal userState As Object)
            If (Me.DeleteHeldRecieptOperationCompleted Is Nothing) Then
                Me.DeleteHeldRecieptOperationCompleted = AddressOf Me.OnDeleteHeldRecieptOperationCompleted
            End If
            ' A delete started here reports through DeleteHeldRecieptCompleted, never through the
            ' save event.
            Me.InvokeAsync("DeleteHeldReciept", New Object() {HeldRecieptXml}, Me.DeleteHeldRecieptOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteHeldRecieptOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteHeldRecieptCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Built from the same four values as every other completion in this class.
                RaiseEvent DeleteHeldRecieptCompleted(Me, New DeleteHeldRecieptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/DirectDistributionServices/SaveGroceryListTrans", RequestNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", ResponseNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function SaveGroceryListTrans(ByVal RedeemGroceryListXml As String) As String
            ' RedeemGroceryListXml is sent as escaped text inside a single element named after the
            ' parameter. The reply string is returned without inspection.
            Dim results() As Object = Me.Invoke("SaveGroceryListTrans", New Object() {RedeemGroceryListXml})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveGroceryListTrans(ByVal RedeemGroceryListXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns immediately; the transaction's outcome is known only after
            ' EndSaveGroceryListTrans.
            Return Me.BeginInvoke("SaveGroceryListTrans", New Object() {RedeemGroceryListXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveGroceryListTrans(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveGroceryListTransAsync(ByVal RedeemGroceryListXml As String)
            ' Forwards with Nothing as userState.
            Me.SaveGroceryListTransAsync(RedeemGroceryListXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveGroceryListTransAsync(ByVal RedeemGroceryListXml As String, ByVal userState As Object)
            If (Me.SaveGroceryListTransOperationCompleted Is Nothing) Then
                Me.SaveGroceryListTransOperationCompleted = AddressOf Me.OnSaveGroceryListTransOperationCompleted
            End If
            ' The request goes out in the background, and the SaveGroceryListTransCompleted
            ' handlers learn the result.
            Me.InvokeAsync("SaveGroceryListTrans", New Object() {RedeemGroceryListXml}, Me.SaveGroceryListTransOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveGroceryListTransOperationCompleted(ByVal arg As Object)
            ' No subscribers means the reply and any error are silently dropped.
            If (Not (Me.SaveGroceryListTransCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveGroceryListTransCompleted(Me, New SaveGroceryListTransCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/DirectDistributionServices/GetDistributionHisto"& _ 
            "ry", RequestNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", ResponseNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetDistributionHistory(ByVal SerialNo As String, ByVal DistributionItemID As Integer) As String
            ' A string serial number and an integer item id are sent in that order. An Integer
            ' cannot be Nothing, so the id element always carries a number, 0 when the caller
            ' passes nothing else.
            Dim results() As Object = Me.Invoke("GetDistributionHistory", New Object() {SerialNo, DistributionItemID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetDistributionHistory(ByVal SerialNo As String, ByVal DistributionItemID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two arguments, boxed into a fresh array for each call.
            Return Me.BeginInvoke("GetDistributionHistory", New Object() {SerialNo, DistributionItemID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetDistributionHistory(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetDistributionHistoryAsync(ByVal SerialNo As String, ByVal DistributionItemID As Integer)
            ' Two-argument form with no userState.
            Me.GetDistributionHistoryAsync(SerialNo, DistributionItemID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetDistributionHistoryAsync(ByVal SerialNo As String, ByVal DistributionItemID As Integer, ByVal userState As Object)
            If (Me.GetDistributionHistoryOperationCompleted Is Nothing) Then
                Me.GetDistributionHistoryOperationCompleted = AddressOf Me.OnGetDistributionHistoryOperationCompleted
            End If
            ' The SOAP action for this operation is split across two joined literals in its
            ' attribute; the base class uses the joined text.
            Me.InvokeAsync("GetDistributionHistory", New Object() {SerialNo, DistributionItemID}, Me.GetDistributionHistoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDistributionHistoryOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDistributionHistoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GetDistributionHistoryCompleted with the history string inside its
                ' argument object.
                RaiseEvent GetDistributionHistoryCompleted(Me, New GetDistributionHistoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/DirectDistributionServices/GetGroceryListDetail"& _ 
            "", RequestNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", ResponseNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetGroceryListDetail(ByVal SerialNo As String) As String
            ' The only argument, SerialNo, becomes the single child of the request's wrapper
            ' element.
            Dim results() As Object = Me.Invoke("GetGroceryListDetail", New Object() {SerialNo})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetGroceryListDetail(ByVal SerialNo As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of the detail lookup; pair each call with EndGetGroceryListDetail.
            Return Me.BeginInvoke("GetGroceryListDetail", New Object() {SerialNo}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetGroceryListDetail(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetGroceryListDetailAsync(ByVal SerialNo As String)
            ' No userState form.
            Me.GetGroceryListDetailAsync(SerialNo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetGroceryListDetailAsync(ByVal SerialNo As String, ByVal userState As Object)
            If (Me.GetGroceryListDetailOperationCompleted Is Nothing) Then
                Me.GetGroceryListDetailOperationCompleted = AddressOf Me.OnGetGroceryListDetailOperationCompleted
            End If
            ' Completion is reported via OnGetGroceryListDetailOperationCompleted through the
            ' lazily built delegate.
            Me.InvokeAsync("GetGroceryListDetail", New Object() {SerialNo}, Me.GetGroceryListDetailOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetGroceryListDetailOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetGroceryListDetailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Creates the detail-specific event arguments from the base class's results.
                RaiseEvent GetGroceryListDetailCompleted(Me, New GetGroceryListDetailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/DirectDistributionServices/GetGroceryListRecei"& _ 
            "pts", RequestNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", ResponseNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetGroceryListReceipts(ByVal SerialNo As String) As String
            ' Same argument as GetGroceryListDetail but a separate operation, so the service
            ' distinguishes them only by action and wrapper element name.
            Dim results() As Object = Me.Invoke("GetGroceryListReceipts", New Object() {SerialNo})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetGroceryListReceipts(ByVal SerialNo As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the receipts request in the background.
            Return Me.BeginInvoke("GetGroceryListReceipts", New Object() {SerialNo}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetGroceryListReceipts(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetGroceryListReceiptsAsync(ByVal SerialNo As String)
            ' Convenience overload without userState.
            Me.GetGroceryListReceiptsAsync(SerialNo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetGroceryListReceiptsAsync(ByVal SerialNo As String, ByVal userState As Object)
            If (Me.GetGroceryListReceiptsOperationCompleted Is Nothing) Then
                Me.GetGroceryListReceiptsOperationCompleted = AddressOf Me.OnGetGroceryListReceiptsOperationCompleted
            End If
            ' The receipts completion event fires independently of any pending detail request for
            ' the same serial number.
            Me.InvokeAsync("GetGroceryListReceipts", New Object() {SerialNo}, Me.GetGroceryListReceiptsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetGroceryListReceiptsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetGroceryListReceiptsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GetGroceryListReceiptsCompleted from the posted callback.
                RaiseEvent GetGroceryListReceiptsCompleted(Me, New GetGroceryListReceiptsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/DirectDistributionServices/LoadCVBActiveInvent"& _ 
            "ory", RequestNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", ResponseNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function LoadCVBActiveInventory(ByVal LocactionId As Integer) As String
            ' The parameter name LocactionId is sent as the element name in the request, so it
            ' must keep this exact spelling for the service to bind it.
            Dim results() As Object = Me.Invoke("LoadCVBActiveInventory", New Object() {LocactionId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginLoadCVBActiveInventory(ByVal LocactionId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The integer location id is boxed into the argument array for the asynchronous start.
            Return Me.BeginInvoke("LoadCVBActiveInventory", New Object() {LocactionId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndLoadCVBActiveInventory(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub LoadCVBActiveInventoryAsync(ByVal LocactionId As Integer)
            ' Forwards with a Nothing userState.
            Me.LoadCVBActiveInventoryAsync(LocactionId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LoadCVBActiveInventoryAsync(ByVal LocactionId As Integer, ByVal userState As Object)
            If (Me.LoadCVBActiveInventoryOperationCompleted Is Nothing) Then
                Me.LoadCVBActiveInventoryOperationCompleted = AddressOf Me.OnLoadCVBActiveInventoryOperationCompleted
            End If
            ' Active and complete inventory loads use different delegates and events, so both can
            ' be pending at once without their handlers mixing.
            Me.InvokeAsync("LoadCVBActiveInventory", New Object() {LocactionId}, Me.LoadCVBActiveInventoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnLoadCVBActiveInventoryOperationCompleted(ByVal arg As Object)
            If (Not (Me.LoadCVBActiveInventoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the active-inventory result for LoadCVBActiveInventoryCompleted handlers.
                RaiseEvent LoadCVBActiveInventoryCompleted(Me, New LoadCVBActiveInventoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/DirectDistributionServices/LoadCVBCompleteInvent"& _ 
            "ory", RequestNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", ResponseNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function LoadCVBCompleteInventory(ByVal LocactionId As Integer) As String
            ' Identical in shape to LoadCVBActiveInventory; only the operation name and SOAP
            ' action differ.
            Dim results() As Object = Me.Invoke("LoadCVBCompleteInventory", New Object() {LocactionId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginLoadCVBCompleteInventory(ByVal LocactionId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of the complete-inventory load.
            Return Me.BeginInvoke("LoadCVBCompleteInventory", New Object() {LocactionId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndLoadCVBCompleteInventory(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub LoadCVBCompleteInventoryAsync(ByVal LocactionId As Integer)
            ' No userState form.
            Me.LoadCVBCompleteInventoryAsync(LocactionId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LoadCVBCompleteInventoryAsync(ByVal LocactionId As Integer, ByVal userState As Object)
            If (Me.LoadCVBCompleteInventoryOperationCompleted Is Nothing) Then
                Me.LoadCVBCompleteInventoryOperationCompleted = AddressOf Me.OnLoadCVBCompleteInventoryOperationCompleted
            End If
            ' Reported through LoadCVBCompleteInventoryCompleted once the reply or failure
            ' arrives.
            Me.InvokeAsync("LoadCVBCompleteInventory", New Object() {LocactionId}, Me.LoadCVBCompleteInventoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnLoadCVBCompleteInventoryOperationCompleted(ByVal arg As Object)
            If (Not (Me.LoadCVBCompleteInventoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Carries the complete-inventory string to subscribers.
                RaiseEvent LoadCVBCompleteInventoryCompleted(Me, New LoadCVBCompleteInventoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/DirectDistributionServices/SaveCVBInventory", RequestNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", ResponseNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function SaveCVBInventory(ByVal dsXml As String) As String
            ' dsXml travels as escaped text in one element, and the reply string is returned
            ' unchanged.
            Dim results() As Object = Me.Invoke("SaveCVBInventory", New Object() {dsXml})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveCVBInventory(ByVal dsXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the inventory save; its outcome is available only from EndSaveCVBInventory.
            Return Me.BeginInvoke("SaveCVBInventory", New Object() {dsXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveCVBInventory(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveCVBInventoryAsync(ByVal dsXml As String)
            ' Forwards with no userState.
            Me.SaveCVBInventoryAsync(dsXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveCVBInventoryAsync(ByVal dsXml As String, ByVal userState As Object)
            If (Me.SaveCVBInventoryOperationCompleted Is Nothing) Then
                Me.SaveCVBInventoryOperationCompleted = AddressOf Me.OnSaveCVBInventoryOperationCompleted
            End If
            ' The save runs in the background and reports through SaveCVBInventoryCompleted.
            Me.InvokeAsync("SaveCVBInventory", New Object() {dsXml}, Me.SaveCVBInventoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveCVBInventoryOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveCVBInventoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers should test Error before trusting the reply, since a failed save
                ' also completes here.
                RaiseEvent SaveCVBInventoryCompleted(Me, New SaveCVBInventoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/DirectDistributionServices/LoadDirectDistributio"& _ 
            "nFoodInstruments", RequestNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", ResponseNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function LoadDirectDistributionFoodInstruments(ByVal householdID As String) As String
            ' The parameter is spelled householdID here and HouseHoldID in Search. XML element
            ' names are case-sensitive, so each request uses its own spelling and neither may be
            ' changed alone.
            Dim results() As Object = Me.Invoke("LoadDirectDistributionFoodInstruments", New Object() {householdID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginLoadDirectDistributionFoodInstruments(ByVal householdID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the food-instrument load without blocking.
            Return Me.BeginInvoke("LoadDirectDistributionFoodInstruments", New Object() {householdID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndLoadDirectDistributionFoodInstruments(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub LoadDirectDistributionFoodInstrumentsAsync(ByVal householdID As String)
            ' No userState form.
            Me.LoadDirectDistributionFoodInstrumentsAsync(householdID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LoadDirectDistributionFoodInstrumentsAsync(ByVal householdID As String, ByVal userState As Object)
            If (Me.LoadDirectDistributionFoodInstrumentsOperationCompleted Is Nothing) Then
                Me.LoadDirectDistributionFoodInstrumentsOperationCompleted = AddressOf Me.OnLoadDirectDistributionFoodInstrumentsOperationCompleted
            End If
            ' Reported through LoadDirectDistributionFoodInstrumentsCompleted.
            Me.InvokeAsync("LoadDirectDistributionFoodInstruments", New Object() {householdID}, Me.LoadDirectDistributionFoodInstrumentsOperationCompleted, userState)
        End Sub
        
        Private Sub OnLoadDirectDistributionFoodInstrumentsOperationCompleted(ByVal arg As Object)
            If (Not (Me.LoadDirectDistributionFoodInstrumentsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the instruments result to subscribers inside its own event-argument type.
                RaiseEvent LoadDirectDistributionFoodInstrumentsCompleted(Me, New LoadDirectDistributionFoodInstrumentsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/DirectDistributionServices/LoadDirectDistributio"& _ 
            "nFoodInstrumentItems", RequestNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", ResponseNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function LoadDirectDistributionFoodInstrumentItems(ByVal foodInstrumentID As Integer) As String
            ' foodInstrumentID is an Integer and is always sent as a number.
            Dim results() As Object = Me.Invoke("LoadDirectDistributionFoodInstrumentItems", New Object() {foodInstrumentID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginLoadDirectDistributionFoodInstrumentItems(ByVal foodInstrumentID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of the item load for one instrument id.
            Return Me.BeginInvoke("LoadDirectDistributionFoodInstrumentItems", New Object() {foodInstrumentID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndLoadDirectDistributionFoodInstrumentItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub LoadDirectDistributionFoodInstrumentItemsAsync(ByVal foodInstrumentID As Integer)
            ' Forwards with no userState.
            Me.LoadDirectDistributionFoodInstrumentItemsAsync(foodInstrumentID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LoadDirectDistributionFoodInstrumentItemsAsync(ByVal foodInstrumentID As Integer, ByVal userState As Object)
            If (Me.LoadDirectDistributionFoodInstrumentItemsOperationCompleted Is Nothing) Then
                Me.LoadDirectDistributionFoodInstrumentItemsOperationCompleted = AddressOf Me.OnLoadDirectDistributionFoodInstrumentItemsOperationCompleted
            End If
            ' Each pending item load uses the same delegate, so handlers tell requests apart by
            ' the userState they passed.
            Me.InvokeAsync("LoadDirectDistributionFoodInstrumentItems", New Object() {foodInstrumentID}, Me.LoadDirectDistributionFoodInstrumentItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnLoadDirectDistributionFoodInstrumentItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.LoadDirectDistributionFoodInstrumentItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the items event with the base class's results.
                RaiseEvent LoadDirectDistributionFoodInstrumentItemsCompleted(Me, New LoadDirectDistributionFoodInstrumentItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/DirectDistributionServices/LoadFoodInstrumentIt"& _ 
            "emsHistory", RequestNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", ResponseNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function LoadFoodInstrumentItemsHistory(ByVal stateWicID As String) As String
            ' Sends stateWicID as the only element and returns the history text unparsed.
            Dim results() As Object = Me.Invoke("LoadFoodInstrumentItemsHistory", New Object() {stateWicID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginLoadFoodInstrumentItemsHistory(ByVal stateWicID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the history request in the background.
            Return Me.BeginInvoke("LoadFoodInstrumentItemsHistory", New Object() {stateWicID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndLoadFoodInstrumentItemsHistory(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub LoadFoodInstrumentItemsHistoryAsync(ByVal stateWicID As String)
            ' No userState form.
            Me.LoadFoodInstrumentItemsHistoryAsync(stateWicID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LoadFoodInstrumentItemsHistoryAsync(ByVal stateWicID As String, ByVal userState As Object)
            If (Me.LoadFoodInstrumentItemsHistoryOperationCompleted Is Nothing) Then
                Me.LoadFoodInstrumentItemsHistoryOperationCompleted = AddressOf Me.OnLoadFoodInstrumentItemsHistoryOperationCompleted
            End If
            ' Reported through LoadFoodInstrumentItemsHistoryCompleted.
            Me.InvokeAsync("LoadFoodInstrumentItemsHistory", New Object() {stateWicID}, Me.LoadFoodInstrumentItemsHistoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnLoadFoodInstrumentItemsHistoryOperationCompleted(ByVal arg As Object)
            If (Not (Me.LoadFoodInstrumentItemsHistoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the history result for subscribers.
                RaiseEvent LoadFoodInstrumentItemsHistoryCompleted(Me, New LoadFoodInstrumentItemsHistoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/DirectDistributionServices/LoadDirectDistributio"& _ 
            "nActiveUpcs", RequestNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", ResponseNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function LoadDirectDistributionActiveUpcs() As String
            ' Parameterless operation; an empty argument array is sent and the reply string is
            ' returned.
            Dim results() As Object = Me.Invoke("LoadDirectDistributionActiveUpcs", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginLoadDirectDistributionActiveUpcs(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with no operation arguments.
            Return Me.BeginInvoke("LoadDirectDistributionActiveUpcs", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndLoadDirectDistributionActiveUpcs(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub LoadDirectDistributionActiveUpcsAsync()
            ' Convenience form that only adds a Nothing userState.
            Me.LoadDirectDistributionActiveUpcsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LoadDirectDistributionActiveUpcsAsync(ByVal userState As Object)
            If (Me.LoadDirectDistributionActiveUpcsOperationCompleted Is Nothing) Then
                Me.LoadDirectDistributionActiveUpcsOperationCompleted = AddressOf Me.OnLoadDirectDistributionActiveUpcsOperationCompleted
            End If
            ' Sends the empty argument array in the background.
            Me.InvokeAsync("LoadDirectDistributionActiveUpcs", New Object(-1) {}, Me.LoadDirectDistributionActiveUpcsOperationCompleted, userState)
        End Sub
        
        Private Sub OnLoadDirectDistributionActiveUpcsOperationCompleted(ByVal arg As Object)
            If (Not (Me.LoadDirectDistributionActiveUpcsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises LoadDirectDistributionActiveUpcsCompleted from the posted callback.
                RaiseEvent LoadDirectDistributionActiveUpcsCompleted(Me, New LoadDirectDistributionActiveUpcsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/DirectDistributionServices/SaveDirectDistributio"& _ 
            "nRedeemedFoodItems", RequestNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", ResponseNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function SaveDirectDistributionRedeemedFoodItems(ByVal dsXML As String) As String
            ' dsXML is sent as escaped text in one element named after the parameter.
            Dim results() As Object = Me.Invoke("SaveDirectDistributionRedeemedFoodItems", New Object() {dsXML})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveDirectDistributionRedeemedFoodItems(ByVal dsXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the redemption save without blocking.
            Return Me.BeginInvoke("SaveDirectDistributionRedeemedFoodItems", New Object() {dsXML}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveDirectDistributionRedeemedFoodItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveDirectDistributionRedeemedFoodItemsAsync(ByVal dsXML As String)
            ' Forwards with no userState.
            Me.SaveDirectDistributionRedeemedFoodItemsAsync(dsXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveDirectDistributionRedeemedFoodItemsAsync(ByVal dsXML As String, ByVal userState As Object)
            If (Me.SaveDirectDistributionRedeemedFoodItemsOperationCompleted Is Nothing) Then
                Me.SaveDirectDistributionRedeemedFoodItemsOperationCompleted = AddressOf Me.OnSaveDirectDistributionRedeemedFoodItemsOperationCompleted
            End If
            ' Reported through SaveDirectDistributionRedeemedFoodItemsCompleted.
            Me.InvokeAsync("SaveDirectDistributionRedeemedFoodItems", New Object() {dsXML}, Me.SaveDirectDistributionRedeemedFoodItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveDirectDistributionRedeemedFoodItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveDirectDistributionRedeemedFoodItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the save reply, or its error, for subscribers.
                RaiseEvent SaveDirectDistributionRedeemedFoodItemsCompleted(Me, New SaveDirectDistributionRedeemedFoodItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/DirectDistributionServices/GetSystemConfigurati"& _ 
            "on", RequestNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", ResponseNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetSystemConfiguration() As String
            ' No input is sent; the configuration comes back as the reply string.
            Dim results() As Object = Me.Invoke("GetSystemConfiguration", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetSystemConfiguration(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of the configuration read.
            Return Me.BeginInvoke("GetSystemConfiguration", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetSystemConfiguration(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetSystemConfigurationAsync()
            ' Adds a Nothing userState.
            Me.GetSystemConfigurationAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetSystemConfigurationAsync(ByVal userState As Object)
            If (Me.GetSystemConfigurationOperationCompleted Is Nothing) Then
                Me.GetSystemConfigurationOperationCompleted = AddressOf Me.OnGetSystemConfigurationOperationCompleted
            End If
            ' Sends the empty argument array in the background.
            Me.InvokeAsync("GetSystemConfiguration", New Object(-1) {}, Me.GetSystemConfigurationOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSystemConfigurationOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSystemConfigurationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GetSystemConfigurationCompleted with the configuration string.
                RaiseEvent GetSystemConfigurationCompleted(Me, New GetSystemConfigurationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/DirectDistributionServices/SaveSystemConfigurati"& _ 
            "on", RequestNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", ResponseNamespace:="http://tempuri.org/Wic.Services/DirectDistributionServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function SaveSystemConfiguration(ByVal dsXML As String) As String
            ' dsXML is sent as escaped text; the service's reply string is returned unchanged.
            Dim results() As Object = Me.Invoke("SaveSystemConfiguration", New Object() {dsXML})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveSystemConfiguration(ByVal dsXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the configuration save without blocking.
            Return Me.BeginInvoke("SaveSystemConfiguration", New Object() {dsXML}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveSystemConfiguration(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveSystemConfigurationAsync(ByVal dsXML As String)
            ' Forwards with no userState.
            Me.SaveSystemConfigurationAsync(dsXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveSystemConfigurationAsync(ByVal dsXML As String, ByVal userState As Object)
            If (Me.SaveSystemConfigurationOperationCompleted Is Nothing) Then
                Me.SaveSystemConfigurationOperationCompleted = AddressOf Me.OnSaveSystemConfigurationOperationCompleted
            End If
            ' Reported through SaveSystemConfigurationCompleted.
            Me.InvokeAsync("SaveSystemConfiguration", New Object() {dsXML}, Me.SaveSystemConfigurationOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveSystemConfigurationOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveSystemConfigurationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the save outcome for subscribers.
                RaiseEvent SaveSystemConfigurationCompleted(Me, New SaveSystemConfigurationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Passes straight to the base class, which cancels the pending call started by one of
            ' the Async methods with this same userState. Calls started through the Begin methods
            ' are tracked by their IAsyncResult instead.
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing and String.Empty return False before any parsing, so an unset URL never
            ' counts as local.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The Uri constructor throws UriFormatException for relative or malformed text.
            ' Nothing here catches it, so a bad value reaching this point surfaces from the Url
            ' setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Uri.Port fills in the scheme's default when no port is written, for example 80 for
            ' http or 443 for https, so such URLs never reach the threshold.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
