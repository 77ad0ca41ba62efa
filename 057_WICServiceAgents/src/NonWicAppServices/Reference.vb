' A client proxy that calls a remote SOAP web service to look up records by id, by infant date of
' birth or by demographic fields, to read and save infant info and notes, and to delete a record,
' with every request and reply passed as strings. Each operation is exposed three ways over the
' SoapHttpClientProtocol base: a blocking call through Invoke, a Begin/End pair following the
' IAsyncResult pattern, and an event-based ...Async method whose private On...OperationCompleted
' handler turns the base's InvokeCompletedEventArgs into the matching ...Completed event. All
' paths pack the parameters into an object array keyed by the operation's message name and read
' the single string reply from slot 0 of the result array. Shared state is one lazily created
' completion delegate per operation, plus a flag that the shadowing Url and UseDefaultCredentials
' properties use together with IsLocalFileSystemWebService to decide whether default credentials
' survive a change of address.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace NonWicAppServices
    
    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over these members rather than into them. Every
    ''' SoapDocumentMethod below uses the same namespace as this binding for its request and
    ''' response elements.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="NonWicAppServicesSoap", [Namespace]:="http://tempuri.org/WIC.Services/NonWicServices")>  _
    Public Class NonWicAppServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' One completion delegate per event-based operation; each stays Nothing until that
        ''' operation's first ...Async call, and the same instance is then reused for every later
        ''' call.
        ''' </summary>
        Private GetNonWicWomenOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetNonWicWomen1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetNonWicWomen2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetNonWicWomanInfantInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveNonWicWomanInfantInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteNonWicWomanOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetNotesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveNoteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Becomes True when a caller sets UseDefaultCredentials, or when the constructor finds the
        ''' default address not local. While it is False, moving Url from a local address to a
        ''' non-local one switches default credentials off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' The constructor sets the default service address and then decides from that address
        ''' whether the credential setting counts as the proxy's own choice or as already settled.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' This assignment goes through the shadowing Url setter below, so the local-to-remote
            ' credential check runs even during construction.
            Me.Url = "http://localhost/Wic.Services/NonWicAppServices.asmx"
            ' The default address names no port, so Uri reports the scheme default of 80. Because
            ' 80 is below 1024, IsLocalFileSystemWebService returns False and the Else branch
            ' runs, marking the setting as explicit so that later Url changes leave credentials
            ' alone.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows rather than Overrides: the extra credential logic runs only when the proxy is
        ''' reached through this class's type. Code that holds it as SoapHttpClientProtocol sets the
        ''' base Url directly.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' The condition holds only for a move from a local address to a non-local one
                ' while no one has chosen credentials. For example, a change from localhost on
                ' port 8080 to another host on port 80 turns default credentials off. A change
                ' from port 80 to 8080 on localhost leaves them as they are.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes the base property, not the shadowing one, so the explicit flag
                    ' stays False and a later move back to a local address keeps the same
                    ' behaviour.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new address is stored in every case; only the credential setting depends on
                ' the check above.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that any assignment through this type also records that the
        ''' caller made an explicit choice.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' With the flag set, later Url changes never reset the caller's credential choice.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each ...Completed event is raised only by the matching private On...OperationCompleted
        ''' handler after an ...Async call finishes, including failed or cancelled calls, whose
        ''' error and cancellation state are passed into the event args.
        ''' </summary>
        Public Event GetNonWicWomenCompleted As GetNonWicWomenCompletedEventHandler
        
        Public Event GetNonWicWomen1Completed As GetNonWicWomen1CompletedEventHandler
        
        Public Event GetNonWicWomen2Completed As GetNonWicWomen2CompletedEventHandler
        
        Public Event GetNonWicWomanInfantInfoCompleted As GetNonWicWomanInfantInfoCompletedEventHandler
        
        Public Event SaveNonWicWomanInfantInfoCompleted As SaveNonWicWomanInfantInfoCompletedEventHandler
        
        Public Event DeleteNonWicWomanCompleted As DeleteNonWicWomanCompletedEventHandler
        
        Public Event GetNotesCompleted As GetNotesCompletedEventHandler
        
        Public Event SaveNoteCompleted As SaveNoteCompletedEventHandler
        
        ''' <summary>
        ''' This overload looks up by id. It has no MessageName, so its message name defaults to
        ''' GetNonWicWomen, while its SOAP action and wrapped request and response elements use the
        ''' BasedOnId names.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/NonWicServices/GetNonWicWomenBasedOnId", RequestElementName:="GetNonWicWomenBasedOnId", RequestNamespace:="http://tempuri.org/WIC.Services/NonWicServices", ResponseElementName:="GetNonWicWomenBasedOnIdResponse", ResponseNamespace:="http://tempuri.org/WIC.Services/NonWicServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Overloads Function GetNonWicWomen(ByVal nonWicWomanId As Integer) As <System.Xml.Serialization.XmlElementAttribute("GetNonWicWomenBasedOnIdResult")> String
            ' The name passed to Invoke must equal this overload's message name; the base class
            ' uses it to find the serialization metadata for the call. The call blocks until the
            ' reply arrives, and a SOAP fault surfaces as an exception.
            Dim results() As Object = Me.Invoke("GetNonWicWomen", New Object() {nonWicWomanId})
            ' The wrapped response carries one value, so the string reply is always the first
            ' element of the result array.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same call without blocking. The result must be passed to EndGetNonWicWomen,
        ''' and the callback is not marshalled back to the caller's context, unlike the event-based
        ''' path.
        ''' </summary>
        Public Function BeginGetNonWicWomen(ByVal nonWicWomanId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetNonWicWomen", New Object() {nonWicWomanId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the call started by BeginGetNonWicWomen completes, then rethrows any
        ''' failure from it or returns the string reply.
        ''' </summary>
        Public Function EndGetNonWicWomen(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' A convenience overload that passes Nothing as the user state, so such a call cannot be
        ''' told apart from others in CancelAsync or in the completion event.
        ''' </summary>
        Public Overloads Sub GetNonWicWomenAsync(ByVal nonWicWomanId As Integer)
            Me.GetNonWicWomenAsync(nonWicWomanId, Nothing)
        End Sub
        
        ''' <summary>
        ''' The delegate is created once and reused, so repeated calls add no new delegate
        ''' instances.
        ''' </summary>
        Public Overloads Sub GetNonWicWomenAsync(ByVal nonWicWomanId As Integer, ByVal userState As Object)
            If (Me.GetNonWicWomenOperationCompleted Is Nothing) Then
                Me.GetNonWicWomenOperationCompleted = AddressOf Me.OnGetNonWicWomenOperationCompleted
            End If
            ' InvokeAsync returns immediately and later calls the completion delegate with
            ' InvokeCompletedEventArgs. The userState travels with the call into the completion
            ' event and into CancelAsync.
            Me.InvokeAsync("GetNonWicWomen", New Object() {nonWicWomanId}, Me.GetNonWicWomenOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' GetNonWicWomenCompletedEvent is the hidden backing field Visual Basic creates for the
        ''' event. When no handler is attached, the reply and any error from the call are dropped
        ''' without notice.
        ''' </summary>
        Private Sub OnGetNonWicWomenOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetNonWicWomenCompletedEvent) Is Nothing) Then
                ' The base class always passes InvokeCompletedEventArgs here, so the CType does
                ' not fail on that path.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetNonWicWomenCompleted(Me, New GetNonWicWomenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' MessageName GetNonWicWomen1 tells this overload apart from the other two GetNonWicWomen
        ''' overloads, which share one method name. Its SOAP action and elements use the
        ''' BasedOnInfantDOB names.
        ''' </summary>
        <System.Web.Services.WebMethodAttribute(MessageName:="GetNonWicWomen1"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/NonWicServices/GetNonWicWomenBasedOnInfantDOB", RequestElementName:="GetNonWicWomenBasedOnInfantDOB", RequestNamespace:="http://tempuri.org/WIC.Services/NonWicServices", ResponseElementName:="GetNonWicWomenBasedOnInfantDOBResponse", ResponseNamespace:="http://tempuri.org/WIC.Services/NonWicServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Overloads Function GetNonWicWomen(ByVal infantDOB As Date) As <System.Xml.Serialization.XmlElementAttribute("GetNonWicWomenBasedOnInfantDOBResult")> String
            ' The Invoke name uses the MessageName, not the method name, so it resolves to this
            ' overload's metadata and not to the lookup by id.
            Dim results() As Object = Me.Invoke("GetNonWicWomen1", New Object() {infantDOB})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The asynchronous pair and the event-based methods carry the 1 suffix because Begin, End
        ''' and Async methods cannot share names across the three overloads.
        ''' </summary>
        Public Function BeginGetNonWicWomen1(ByVal infantDOB As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetNonWicWomen1", New Object() {infantDOB}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult returned by BeginGetNonWicWomen1; it returns the string
        ''' reply or rethrows the call's failure.
        ''' </summary>
        Public Function EndGetNonWicWomen1(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetNonWicWomen1Async(ByVal infantDOB As Date)
            Me.GetNonWicWomen1Async(infantDOB, Nothing)
        End Sub
        
        ''' <summary>
        ''' Follows the same lazy delegate setup and InvokeAsync path as the lookup by id, keyed by
        ''' the GetNonWicWomen1 message name.
        ''' </summary>
        Public Overloads Sub GetNonWicWomen1Async(ByVal infantDOB As Date, ByVal userState As Object)
            If (Me.GetNonWicWomen1OperationCompleted Is Nothing) Then
                Me.GetNonWicWomen1OperationCompleted = AddressOf Me.OnGetNonWicWomen1OperationCompleted
            End If
            Me.InvokeAsync("GetNonWicWomen1", New Object() {infantDOB}, Me.GetNonWicWomen1OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetNonWicWomen1Completed only when a handler is attached; otherwise the outcome
        ''' is discarded.
        ''' </summary>
        Private Sub OnGetNonWicWomen1OperationCompleted(ByVal arg As Object)
            If (Not (Me.GetNonWicWomen1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetNonWicWomen1Completed(Me, New GetNonWicWomen1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' MessageName GetNonWicWomen2 selects the demographic search, whose SOAP action and
        ''' elements use the BasedOnDemographicsInfo names.
        ''' </summary>
        <System.Web.Services.WebMethodAttribute(MessageName:="GetNonWicWomen2"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/NonWicServices/GetNonWicWomenBasedOnDemographicsInfo", RequestElementName:="GetNonWicWomenBasedOnDemographicsInfo", RequestNamespace:="http://tempuri.org/WIC.Services/NonWicServices", ResponseElementName:="GetNonWicWomenBasedOnDemographicsInfoResponse", ResponseNamespace:="http://tempuri.org/WIC.Services/NonWicServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Overloads Function GetNonWicWomen(ByVal firstName As String, ByVal lastName As String, ByVal middleInitial As String, ByVal telephone As String, ByVal address As String, ByVal city As String, ByVal state As String, ByVal zipCode As String) As <System.Xml.Serialization.XmlElementAttribute("GetNonWicWomenBasedOnDemographicsInfoResult")> String
            ' The eight strings are serialized in this array order, which must match the parameter
            ' order of the method signature. Swapping two entries would send, for example, the
            ' city value as the address.
            Dim results() As Object = Me.Invoke("GetNonWicWomen2", New Object() {firstName, lastName, middleInitial, telephone, address, city, state, zipCode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes the same eight strings in the same order, followed by the callback and the state
        ''' passed to it.
        ''' </summary>
        Public Function BeginGetNonWicWomen2(ByVal firstName As String, ByVal lastName As String, ByVal middleInitial As String, ByVal telephone As String, ByVal address As String, ByVal city As String, ByVal state As String, ByVal zipCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetNonWicWomen2", New Object() {firstName, lastName, middleInitial, telephone, address, city, state, zipCode}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the string reply of the demographic search started by BeginGetNonWicWomen2, or
        ''' rethrows its failure.
        ''' </summary>
        Public Function EndGetNonWicWomen2(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetNonWicWomen2Async(ByVal firstName As String, ByVal lastName As String, ByVal middleInitial As String, ByVal telephone As String, ByVal address As String, ByVal city As String, ByVal state As String, ByVal zipCode As String)
            Me.GetNonWicWomen2Async(firstName, lastName, middleInitial, telephone, address, city, state, zipCode, Nothing)
        End Sub
        
        ''' <summary>
        ''' The eight strings are passed to InvokeAsync in signature order, and the lazily built
        ''' delegate routes completion to OnGetNonWicWomen2OperationCompleted.
        ''' </summary>
        Public Overloads Sub GetNonWicWomen2Async(ByVal firstName As String, ByVal lastName As String, ByVal middleInitial As String, ByVal telephone As String, ByVal address As String, ByVal city As String, ByVal state As String, ByVal zipCode As String, ByVal userState As Object)
            If (Me.GetNonWicWomen2OperationCompleted Is Nothing) Then
                Me.GetNonWicWomen2OperationCompleted = AddressOf Me.OnGetNonWicWomen2OperationCompleted
            End If
            Me.InvokeAsync("GetNonWicWomen2", New Object() {firstName, lastName, middleInitial, telephone, address, city, state, zipCode}, Me.GetNonWicWomen2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetNonWicWomen2Completed with the results, error, cancellation flag and user
        ''' state from the base class.
        ''' </summary>
        Private Sub OnGetNonWicWomen2OperationCompleted(ByVal arg As Object)
            If (Not (Me.GetNonWicWomen2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetNonWicWomen2Completed(Me, New GetNonWicWomen2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation is not overloaded, so it needs no MessageName, and its request and
        ''' response element names follow the method name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/NonWicServices/GetNonWicWomanInfantInfo", RequestNamespace:="http://tempuri.org/WIC.Services/NonWicServices", ResponseNamespace:="http://tempuri.org/WIC.Services/NonWicServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetNonWicWomanInfantInfo(ByVal nonWicWomanId As Integer) As String
            ' Sends only the id and returns the service's reply unchanged as a string; any parsing
            ' is left to the caller.
            Dim results() As Object = Me.Invoke("GetNonWicWomanInfantInfo", New Object() {nonWicWomanId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin and End for this operation work as described for the lookup by id, keyed by the
        ''' GetNonWicWomanInfantInfo name.
        ''' </summary>
        Public Function BeginGetNonWicWomanInfantInfo(ByVal nonWicWomanId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetNonWicWomanInfantInfo", New Object() {nonWicWomanId}, callback, asyncState)
        End Function
        
        Public Function EndGetNonWicWomanInfantInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetNonWicWomanInfantInfoAsync(ByVal nonWicWomanId As Integer)
            Me.GetNonWicWomanInfantInfoAsync(nonWicWomanId, Nothing)
        End Sub
        
        ''' <summary>
        ''' A second ...Async call starts before the first finishes reuses the same completion
        ''' delegate; the userState tells the two completions apart.
        ''' </summary>
        Public Overloads Sub GetNonWicWomanInfantInfoAsync(ByVal nonWicWomanId As Integer, ByVal userState As Object)
            If (Me.GetNonWicWomanInfantInfoOperationCompleted Is Nothing) Then
                Me.GetNonWicWomanInfantInfoOperationCompleted = AddressOf Me.OnGetNonWicWomanInfantInfoOperationCompleted
            End If
            Me.InvokeAsync("GetNonWicWomanInfantInfo", New Object() {nonWicWomanId}, Me.GetNonWicWomanInfantInfoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards completion to GetNonWicWomanInfantInfoCompleted, or drops it when no handler is
        ''' attached.
        ''' </summary>
        Private Sub OnGetNonWicWomanInfantInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetNonWicWomanInfantInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetNonWicWomanInfantInfoCompleted(Me, New GetNonWicWomanInfantInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The whole record to save goes up as one string parameter, and the service's string reply
        ''' comes back unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/NonWicServices/SaveNonWicWomanInfantInfo", RequestNamespace:="http://tempuri.org/WIC.Services/NonWicServices", ResponseNamespace:="http://tempuri.org/WIC.Services/NonWicServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveNonWicWomanInfantInfo(ByVal nonWicWomanInfantInfo As String) As String
            ' The string is passed as is; any formatting the service expects must already be
            ' applied by the caller.
            Dim results() As Object = Me.Invoke("SaveNonWicWomanInfantInfo", New Object() {nonWicWomanInfantInfo})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveNonWicWomanInfantInfo(ByVal nonWicWomanInfantInfo As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveNonWicWomanInfantInfo", New Object() {nonWicWomanInfantInfo}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the reply of the save started by BeginSaveNonWicWomanInfantInfo, or rethrows its
        ''' failure.
        ''' </summary>
        Public Function EndSaveNonWicWomanInfantInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveNonWicWomanInfantInfoAsync(ByVal nonWicWomanInfantInfo As String)
            Me.SaveNonWicWomanInfantInfoAsync(nonWicWomanInfantInfo, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the save without blocking; the result arrives through
        ''' SaveNonWicWomanInfantInfoCompleted on the context InvokeAsync captured.
        ''' </summary>
        Public Overloads Sub SaveNonWicWomanInfantInfoAsync(ByVal nonWicWomanInfantInfo As String, ByVal userState As Object)
            If (Me.SaveNonWicWomanInfantInfoOperationCompleted Is Nothing) Then
                Me.SaveNonWicWomanInfantInfoOperationCompleted = AddressOf Me.OnSaveNonWicWomanInfantInfoOperationCompleted
            End If
            Me.InvokeAsync("SaveNonWicWomanInfantInfo", New Object() {nonWicWomanInfantInfo}, Me.SaveNonWicWomanInfantInfoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' An unhandled completion here also hides whether the save failed, since the error is only
        ''' reported through the event.
        ''' </summary>
        Private Sub OnSaveNonWicWomanInfantInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveNonWicWomanInfantInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveNonWicWomanInfantInfoCompleted(Me, New SaveNonWicWomanInfantInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a delete request for the given id and returns the service's string reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/NonWicServices/DeleteNonWicWoman", RequestNamespace:="http://tempuri.org/WIC.Services/NonWicServices", ResponseNamespace:="http://tempuri.org/WIC.Services/NonWicServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function DeleteNonWicWoman(ByVal nonWicWomanId As Integer) As String
            ' Blocks until the service answers, so a delete that fails on the server surfaces here
            ' as an exception.
            Dim results() As Object = Me.Invoke("DeleteNonWicWoman", New Object() {nonWicWomanId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginDeleteNonWicWoman(ByVal nonWicWomanId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteNonWicWoman", New Object() {nonWicWomanId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a delete started with BeginDeleteNonWicWoman and returns its reply.
        ''' </summary>
        Public Function EndDeleteNonWicWoman(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub DeleteNonWicWomanAsync(ByVal nonWicWomanId As Integer)
            Me.DeleteNonWicWomanAsync(nonWicWomanId, Nothing)
        End Sub
        
        ''' <summary>
        ''' The event-based delete follows the same pattern: the delegate is created on first use
        ''' and the userState is passed through to the event.
        ''' </summary>
        Public Overloads Sub DeleteNonWicWomanAsync(ByVal nonWicWomanId As Integer, ByVal userState As Object)
            If (Me.DeleteNonWicWomanOperationCompleted Is Nothing) Then
                Me.DeleteNonWicWomanOperationCompleted = AddressOf Me.OnDeleteNonWicWomanOperationCompleted
            End If
            Me.InvokeAsync("DeleteNonWicWoman", New Object() {nonWicWomanId}, Me.DeleteNonWicWomanOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises DeleteNonWicWomanCompleted when a handler is attached.
        ''' </summary>
        Private Sub OnDeleteNonWicWomanOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteNonWicWomanCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteNonWicWomanCompleted(Me, New DeleteNonWicWomanCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Fetches the notes for one id as a single string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/NonWicServices/GetNotes", RequestNamespace:="http://tempuri.org/WIC.Services/NonWicServices", ResponseNamespace:="http://tempuri.org/WIC.Services/NonWicServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetNotes(ByVal nonWicWomanID As Integer) As String
            ' The parameter spelling nonWicWomanID differs from the other operations, but only the
            ' value is passed to Invoke.
            Dim results() As Object = Me.Invoke("GetNotes", New Object() {nonWicWomanID})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetNotes(ByVal nonWicWomanID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetNotes", New Object() {nonWicWomanID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the notes string from a call started by BeginGetNotes.
        ''' </summary>
        Public Function EndGetNotes(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetNotesAsync(ByVal nonWicWomanID As Integer)
            Me.GetNotesAsync(nonWicWomanID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the GetNotes completion delegate on the first call, then queues the request
        ''' through InvokeAsync.
        ''' </summary>
        Public Overloads Sub GetNotesAsync(ByVal nonWicWomanID As Integer, ByVal userState As Object)
            If (Me.GetNotesOperationCompleted Is Nothing) Then
                Me.GetNotesOperationCompleted = AddressOf Me.OnGetNotesOperationCompleted
            End If
            Me.InvokeAsync("GetNotes", New Object() {nonWicWomanID}, Me.GetNotesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetNotesCompleted with the base class's results; nothing is raised without a
        ''' handler.
        ''' </summary>
        Private Sub OnGetNotesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetNotesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetNotesCompleted(Me, New GetNotesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Saves one note passed as a single string parameter and returns the service's string
        ''' reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/NonWicServices/SaveNote", RequestNamespace:="http://tempuri.org/WIC.Services/NonWicServices", ResponseNamespace:="http://tempuri.org/WIC.Services/NonWicServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveNote(ByVal NoteAsXML As String) As String
            ' The note string is sent exactly as given, with no checks in the proxy.
            Dim results() As Object = Me.Invoke("SaveNote", New Object() {NoteAsXML})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveNote(ByVal NoteAsXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveNote", New Object() {NoteAsXML}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a save started with BeginSaveNote and returns its reply or rethrows its
        ''' failure.
        ''' </summary>
        Public Function EndSaveNote(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveNoteAsync(ByVal NoteAsXML As String)
            Me.SaveNoteAsync(NoteAsXML, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the save without blocking, with completion routed through
        ''' OnSaveNoteOperationCompleted.
        ''' </summary>
        Public Overloads Sub SaveNoteAsync(ByVal NoteAsXML As String, ByVal userState As Object)
            If (Me.SaveNoteOperationCompleted Is Nothing) Then
                Me.SaveNoteOperationCompleted = AddressOf Me.OnSaveNoteOperationCompleted
            End If
            Me.InvokeAsync("SaveNote", New Object() {NoteAsXML}, Me.SaveNoteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SaveNoteCompleted when a handler is attached; otherwise the outcome is discarded.
        ''' </summary>
        Private Sub OnSaveNoteOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveNoteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveNoteCompleted(Me, New SaveNoteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending ...Async call registered under this userState; the same object must
        ''' be passed as was given to the ...Async method. The cancelled call's completion event
        ''' then reports Cancelled as True.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Treats an address as local only if its host is localhost, compared without regard to
        ''' case, and its port is 1024 or higher. Only the Url setter and the constructor use the
        ''' result, to manage default credentials.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Returns early for Nothing or an empty string, before the Uri constructor below is
            ' reached.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The Uri constructor throws UriFormatException for a relative or malformed address,
            ' so a bad Url fails here, in the setter, and not at call time.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' With a port of 1024 or higher on localhost this returns True; port 80 on localhost,
            ' or any port on another host, returns False.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
