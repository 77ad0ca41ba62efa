' Wraps a SOAP web service whose six operations each take an integer id, a date, address strings
' or one string, and return a single string. The NonWicAppServices class offers each operation
' three ways: a blocking call through Invoke, a Begin/End pair through BeginInvoke and EndInvoke,
' and XxxAsync overloads that go through InvokeAsync and report back through a matching Completed
' event. On the async path, each operation lazily creates and then reuses one SendOrPostCallback
' field. Its handler repackages the base InvokeCompletedEventArgs into a per-operation args class,
' whose Result rethrows any error or cancellation before handing over the string. The shadowed Url
' and UseDefaultCredentials properties share one flag, so default credentials chosen for a local
' endpoint are dropped when the URL later moves to a non-local one.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace NonWicAppServices
    
    ''' <summary>
    ''' SOAP client for the service binding; every public operation funnels into the base class's
    ''' Invoke, BeginInvoke or InvokeAsync with the operation's message name and an object array of
    ''' arguments in declaration order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="NonWicAppServicesSoap", [Namespace]:="http://tempuri.org/WIC.Services/NonWicServices")>  _
    Public Class NonWicAppServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each of these six callback fields is Nothing until the first XxxAsync call for its
        ''' operation, which fills it once; later calls reuse the same delegate rather than
        ''' allocating a new one.
        ''' </summary>
        Private GetNonWicWomenOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetNonWicWomen1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetNonWicWomen2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetNonWicWomanInfantInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveNonWicWomanInfantInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteNonWicWomanOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once credentials have been chosen deliberately, either by the UseDefaultCredentials
        ''' setter or by the constructor finding a non-local endpoint; while it is False, the Url
        ''' setter may switch default credentials off again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' The default Url is assigned through the shadowed setter below, so the base URL is still
        ''' empty at that moment and the setter's credential check cannot fire.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            Me.Url = "http://localhost/Wic.Services/NonWicAppServices.asmx"
            ' The default endpoint has no explicit port, so its port is 80, which is below 1024;
            ' the check fails and the Else branch runs.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' A local high-port endpoint gets the caller's default credentials automatically,
                ' and the flag stays False so a later move to another host can undo this.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For any other endpoint, credentials are left at the base default and marked as
                ' settled, so the Url setter will never change them.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Declared Shadows rather than Overrides, so code holding this object as a
        ''' SoapHttpClientProtocol reaches the base property directly and skips the credential
        ''' adjustment.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions are needed: the old URL was local, credentials were picked
                ' automatically, and the new URL is not local. For example, moving from port 8080
                ' on the local host to a non-local host clears default credentials, while a move
                ' between two local high ports keeps them.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the explicit-set flag is not touched;
                    ' the next Url change can still be judged the same way.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The old URL must be read before this assignment, because the check above
                ' compares old against new.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like Url, this is a shadow, so the flag is only recorded when the property is set
        ''' through this class's type.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any explicit assignment, even of the current value, stops the Url setter from
                ' changing credentials afterwards.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised on completion of the matching XxxAsync call; InvokeAsync delivers the callback
        ''' through the synchronization context captured when the call started, so UI handlers run
        ''' on the thread that started the call.
        ''' </summary>
        Public Event GetNonWicWomenCompleted As GetNonWicWomenCompletedEventHandler
        
        Public Event GetNonWicWomen1Completed As GetNonWicWomen1CompletedEventHandler
        
        Public Event GetNonWicWomen2Completed As GetNonWicWomen2CompletedEventHandler
        
        Public Event GetNonWicWomanInfantInfoCompleted As GetNonWicWomanInfantInfoCompletedEventHandler
        
        Public Event SaveNonWicWomanInfantInfoCompleted As SaveNonWicWomanInfantInfoCompletedEventHandler
        
        Public Event DeleteNonWicWomanCompleted As DeleteNonWicWomanCompletedEventHandler
        
        ''' <summary>
        ''' Lookup by an integer id, sent under the default message name GetNonWicWomen; the request
        ''' and response are wrapped in elements named by the attribute, not by the method.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/NonWicServices/GetNonWicWomenBasedOnId", RequestElementName:="GetNonWicWomenBasedOnId", RequestNamespace:="http://tempuri.org/WIC.Services/NonWicServices", ResponseElementName:="GetNonWicWomenBasedOnIdResponse", ResponseNamespace:="http://tempuri.org/WIC.Services/NonWicServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetNonWicWomen(ByVal nonWicWomanId As Integer) As <System.Xml.Serialization.XmlElementAttribute("GetNonWicWomenBasedOnIdResult")> String
            ' Invoke blocks until the response arrives and throws on SOAP faults or transport
            ' errors, so no partial result is ever returned.
            Dim results() As Object = Me.Invoke("GetNonWicWomen", New Object() {nonWicWomanId})
            ' The first element of the results array is the operation's return value; with Option
            ' Strict Off the CType is a plain conversion to String.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking; the IAsyncResult returned here must later be
        ''' passed to EndGetNonWicWomen to get the string or the error.
        ''' </summary>
        Public Function BeginGetNonWicWomen(ByVal nonWicWomanId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetNonWicWomen", New Object() {nonWicWomanId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke waits if the call is still running and rethrows any failure from the request
        ''' at this point, not in BeginGetNonWicWomen.
        ''' </summary>
        Public Function EndGetNonWicWomen(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passing Nothing as user state means the call has no distinct token to target with
        ''' CancelAsync.
        ''' </summary>
        Public Overloads Sub GetNonWicWomenAsync(ByVal nonWicWomanId As Integer)
            Me.GetNonWicWomenAsync(nonWicWomanId, Nothing)
        End Sub
        
        Public Overloads Sub GetNonWicWomenAsync(ByVal nonWicWomanId As Integer, ByVal userState As Object)
            ' Lazy creation of the shared completion delegate; every call to this operation after
            ' the first reuses it.
            If (Me.GetNonWicWomenOperationCompleted Is Nothing) Then
                Me.GetNonWicWomenOperationCompleted = AddressOf Me.OnGetNonWicWomenOperationCompleted
            End If
            ' Returns at once; the outcome, including any exception, arrives only through
            ' OnGetNonWicWomenOperationCompleted and the GetNonWicWomenCompleted event.
            Me.InvokeAsync("GetNonWicWomen", New Object() {nonWicWomanId}, Me.GetNonWicWomenOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per finished async call, on the context captured by InvokeAsync.
        ''' </summary>
        Private Sub OnGetNonWicWomenOperationCompleted(ByVal arg As Object)
            ' Checks the event's implicit backing field, so no args object is built when nobody
            ' has subscribed.
            If (Not (Me.GetNonWicWomenCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw results array, error, cancel flag and user state are passed through
                ' untouched; a failure is only surfaced when a handler reads Result.
                RaiseEvent GetNonWicWomenCompleted(Me, New GetNonWicWomenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Second overload of GetNonWicWomen, taking a date; MessageName gives it the distinct
        ''' message GetNonWicWomen1, because the base class cannot tell overloads with one shared
        ''' method name apart.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/NonWicServices/GetNonWicWomenBasedOnInfantDOB", RequestElementName:="GetNonWicWomenBasedOnInfantDOB", RequestNamespace:="http://tempuri.org/WIC.Services/NonWicServices", ResponseElementName:="GetNonWicWomenBasedOnInfantDOBResponse", ResponseNamespace:="http://tempuri.org/WIC.Services/NonWicServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         WebMethod(MessageName:="GetNonWicWomen1"),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetNonWicWomen(ByVal infantDOB As Date) As <System.Xml.Serialization.XmlElementAttribute("GetNonWicWomenBasedOnInfantDOBResult")> String
            ' The name passed to Invoke must equal the MessageName above, not the method name, or
            ' the call cannot be matched to its SOAP mapping.
            Dim results() As Object = Me.Invoke("GetNonWicWomen1", New Object() {infantDOB})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The Begin, End and Async members carry the message name because the method overloads
        ''' share one name.
        ''' </summary>
        Public Function BeginGetNonWicWomen1(ByVal infantDOB As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetNonWicWomen1", New Object() {infantDOB}, callback, asyncState)
        End Function
        
        Public Function EndGetNonWicWomen1(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetNonWicWomen1Async(ByVal infantDOB As Date)
            Me.GetNonWicWomen1Async(infantDOB, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy-callback and InvokeAsync pattern as the id lookup, with its own callback field
        ''' and event.
        ''' </summary>
        Public Overloads Sub GetNonWicWomen1Async(ByVal infantDOB As Date, ByVal userState As Object)
            If (Me.GetNonWicWomen1OperationCompleted Is Nothing) Then
                Me.GetNonWicWomen1OperationCompleted = AddressOf Me.OnGetNonWicWomen1OperationCompleted
            End If
            Me.InvokeAsync("GetNonWicWomen1", New Object() {infantDOB}, Me.GetNonWicWomen1OperationCompleted, userState)
        End Sub
        
        Private Sub OnGetNonWicWomen1OperationCompleted(ByVal arg As Object)
            If (Not (Me.GetNonWicWomen1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetNonWicWomen1Completed(Me, New GetNonWicWomen1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Third overload of GetNonWicWomen, a lookup by eight demographic strings, sent as message
        ''' GetNonWicWomen2.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/NonWicServices/GetNonWicWomenBasedOnDemographicsInfo", RequestElementName:="GetNonWicWomenBasedOnDemographicsInfo", RequestNamespace:="http://tempuri.org/WIC.Services/NonWicServices", ResponseElementName:="GetNonWicWomenBasedOnDemographicsInfoResponse", ResponseNamespace:="http://tempuri.org/WIC.Services/NonWicServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         WebMethod(MessageName:="GetNonWicWomen2"),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetNonWicWomen(ByVal firstName As String, ByVal lastName As String, ByVal middleInitial As String, ByVal telephone As String, ByVal address As String, ByVal city As String, ByVal state As String, ByVal zipCode As String) As <System.Xml.Serialization.XmlElementAttribute("GetNonWicWomenBasedOnDemographicsInfoResult")> String
            ' Arguments are placed in the array in the order of the method's parameters, which is
            ' the order they are serialized into the request element.
            Dim results() As Object = Me.Invoke("GetNonWicWomen2", New Object() {firstName, lastName, middleInitial, telephone, address, city, state, zipCode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The eight search strings come before the callback and state parameters, matching the
        ''' order of the synchronous overload.
        ''' </summary>
        Public Function BeginGetNonWicWomen2(ByVal firstName As String, ByVal lastName As String, ByVal middleInitial As String, ByVal telephone As String, ByVal address As String, ByVal city As String, ByVal state As String, ByVal zipCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetNonWicWomen2", New Object() {firstName, lastName, middleInitial, telephone, address, city, state, zipCode}, callback, asyncState)
        End Function
        
        Public Function EndGetNonWicWomen2(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetNonWicWomen2Async(ByVal firstName As String, ByVal lastName As String, ByVal middleInitial As String, ByVal telephone As String, ByVal address As String, ByVal city As String, ByVal state As String, ByVal zipCode As String)
            Me.GetNonWicWomen2Async(firstName, lastName, middleInitial, telephone, address, city, state, zipCode, Nothing)
        End Sub
        
        ''' <summary>
        ''' Any of the eight strings may be Nothing; they are handed to InvokeAsync as they are,
        ''' with no check here.
        ''' </summary>
        Public Overloads Sub GetNonWicWomen2Async(ByVal firstName As String, ByVal lastName As String, ByVal middleInitial As String, ByVal telephone As String, ByVal address As String, ByVal city As String, ByVal state As String, ByVal zipCode As String, ByVal userState As Object)
            If (Me.GetNonWicWomen2OperationCompleted Is Nothing) Then
                Me.GetNonWicWomen2OperationCompleted = AddressOf Me.OnGetNonWicWomen2OperationCompleted
            End If
            Me.InvokeAsync("GetNonWicWomen2", New Object() {firstName, lastName, middleInitial, telephone, address, city, state, zipCode}, Me.GetNonWicWomen2OperationCompleted, userState)
        End Sub
        
        Private Sub OnGetNonWicWomen2OperationCompleted(ByVal arg As Object)
            If (Not (Me.GetNonWicWomen2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetNonWicWomen2Completed(Me, New GetNonWicWomen2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the lookups above, no request or response element names are given, so the wrapper
        ''' elements default to the method name.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/NonWicServices/GetNonWicWomanInfantInfo", RequestNamespace:="http://tempuri.org/WIC.Services/NonWicServices", ResponseNamespace:="http://tempuri.org/WIC.Services/NonWicServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetNonWicWomanInfantInfo(ByVal nonWicWomanId As Integer) As String
            ' Takes an integer id and returns one string from the service.
            Dim results() As Object = Me.Invoke("GetNonWicWomanInfantInfo", New Object() {nonWicWomanId})
            Return CType(results(0),String)
        End Function
        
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
        ''' Shares the class's single CancelAsync with the other operations; only the user state
        ''' tells pending calls apart.
        ''' </summary>
        Public Overloads Sub GetNonWicWomanInfantInfoAsync(ByVal nonWicWomanId As Integer, ByVal userState As Object)
            If (Me.GetNonWicWomanInfantInfoOperationCompleted Is Nothing) Then
                Me.GetNonWicWomanInfantInfoOperationCompleted = AddressOf Me.OnGetNonWicWomanInfantInfoOperationCompleted
            End If
            Me.InvokeAsync("GetNonWicWomanInfantInfo", New Object() {nonWicWomanId}, Me.GetNonWicWomanInfantInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetNonWicWomanInfantInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetNonWicWomanInfantInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetNonWicWomanInfantInfoCompleted(Me, New GetNonWicWomanInfantInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends one string argument and returns the service's string reply; no content checks
        ''' happen on the client side.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/NonWicServices/SaveNonWicWomanInfantInfo", RequestNamespace:="http://tempuri.org/WIC.Services/NonWicServices", ResponseNamespace:="http://tempuri.org/WIC.Services/NonWicServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveNonWicWomanInfantInfo(ByVal nonWicWomanInfantInfo As String) As String
            ' The whole payload travels as a single string parameter, so any structure inside it
            ' is up to the caller and the service.
            Dim results() As Object = Me.Invoke("SaveNonWicWomanInfantInfo", New Object() {nonWicWomanInfantInfo})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveNonWicWomanInfantInfo(ByVal nonWicWomanInfantInfo As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveNonWicWomanInfantInfo", New Object() {nonWicWomanInfantInfo}, callback, asyncState)
        End Function
        
        Public Function EndSaveNonWicWomanInfantInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveNonWicWomanInfantInfoAsync(ByVal nonWicWomanInfantInfo As String)
            Me.SaveNonWicWomanInfantInfoAsync(nonWicWomanInfantInfo, Nothing)
        End Sub
        
        ''' <summary>
        ''' The payload string is captured in the argument array when the call starts, so later
        ''' changes to the caller's variable do not affect the request.
        ''' </summary>
        Public Overloads Sub SaveNonWicWomanInfantInfoAsync(ByVal nonWicWomanInfantInfo As String, ByVal userState As Object)
            If (Me.SaveNonWicWomanInfantInfoOperationCompleted Is Nothing) Then
                Me.SaveNonWicWomanInfantInfoOperationCompleted = AddressOf Me.OnSaveNonWicWomanInfantInfoOperationCompleted
            End If
            Me.InvokeAsync("SaveNonWicWomanInfantInfo", New Object() {nonWicWomanInfantInfo}, Me.SaveNonWicWomanInfantInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveNonWicWomanInfantInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveNonWicWomanInfantInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveNonWicWomanInfantInfoCompleted(Me, New SaveNonWicWomanInfantInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes an integer id and returns the service's string reply.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WIC.Services/NonWicServices/DeleteNonWicWoman", RequestNamespace:="http://tempuri.org/WIC.Services/NonWicServices", ResponseNamespace:="http://tempuri.org/WIC.Services/NonWicServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteNonWicWoman(ByVal nonWicWomanId As Integer) As String
            ' Failures arrive as exceptions from Invoke, not as a special return value.
            Dim results() As Object = Me.Invoke("DeleteNonWicWoman", New Object() {nonWicWomanId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginDeleteNonWicWoman(ByVal nonWicWomanId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteNonWicWoman", New Object() {nonWicWomanId}, callback, asyncState)
        End Function
        
        Public Function EndDeleteNonWicWoman(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub DeleteNonWicWomanAsync(ByVal nonWicWomanId As Integer)
            Me.DeleteNonWicWomanAsync(nonWicWomanId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same pattern as the other operations; the result reaches subscribers through
        ''' DeleteNonWicWomanCompleted.
        ''' </summary>
        Public Overloads Sub DeleteNonWicWomanAsync(ByVal nonWicWomanId As Integer, ByVal userState As Object)
            If (Me.DeleteNonWicWomanOperationCompleted Is Nothing) Then
                Me.DeleteNonWicWomanOperationCompleted = AddressOf Me.OnDeleteNonWicWomanOperationCompleted
            End If
            Me.InvokeAsync("DeleteNonWicWoman", New Object() {nonWicWomanId}, Me.DeleteNonWicWomanOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteNonWicWomanOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteNonWicWomanCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteNonWicWomanCompleted(Me, New DeleteNonWicWomanCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels a pending XxxAsync call started with the same user state object; the matching
        ''' Completed event then reports Cancelled and its Result throws.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' A URL counts as local only when its host is the local host name, compared
        ''' case-insensitively, and its port is 1024 or higher.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' A missing URL is treated as non-local rather than passed to the Uri constructor.
                Return false
            End If
            ' The Uri constructor throws for a string that is not a valid absolute URI, so a
            ' relative or malformed Url value raises an exception from both Url and the
            ' constructor.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' The Port property is the scheme's default when none is written: a URL with no port
            ' is 80 and fails this test, while one with port 8080 passes.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Completion data for the id lookup; Error, Cancelled and UserState come from
    ''' AsyncCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetNonWicWomenCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The results array exactly as InvokeAsync produced it; its first element is the returned
        ''' string.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend so that only this assembly's completion handlers construct it.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Read-only access to the operation's string result.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                ' Throws instead of returning when the call failed or was cancelled, so the array
                ' is never indexed in those cases.
                Me.RaiseExceptionIfNecessary
                ' Only reached for a completed call, when the first element holds the returned
                ' string.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same shape as the other args classes, for the date lookup sent as GetNonWicWomen1.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetNonWicWomen1CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Reading Result on a failed or cancelled call throws here, so handlers should
                ' check Error and Cancelled first.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Args for the demographic lookup sent as GetNonWicWomen2.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetNonWicWomen2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Guards the array access exactly as the other args classes do.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Args for GetNonWicWomanInfantInfo; Result yields the string the service returned.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetNonWicWomanInfantInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Rethrows the stored error or reports cancellation before any result is read.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Args for SaveNonWicWomanInfantInfo; Result is the service's string reply to the save.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SaveNonWicWomanInfantInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' A failed save surfaces here when Result is read, not when the event is raised.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Args for DeleteNonWicWoman; Result is the service's string reply.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DeleteNonWicWomanCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Same guard: an error or cancellation throws before the string is returned.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
End Namespace
