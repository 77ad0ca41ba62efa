' Client-side SOAP proxy methods for ten web operations: adjunctive eligibility contacts, EBT
' household IDs and accounts, bad PIN count reset, and proxy data and dates of birth. Each
' operation has three calling styles that share one operation name string: a blocking call through
' Invoke, a Begin/End pair through BeginInvoke and EndInvoke, and an event-based Async form
' through InvokeAsync. The base class finds the SOAP metadata by matching that string to the
' attributed blocking method of the same name, then serializes the object array against that
' method's parameters in order. In the event-based form, a delegate field for each operation is
' created on first use and then reused. Its handler turns the base class's
' InvokeCompletedEventArgs into an operation-specific Completed event, but only when that event
' has subscribers.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ParticipantServices
    
    Partial Public Class ParticipantServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The SOAPAction URI is split over two lines and joined with &amp;, and the joined text
        ''' must match the service's action exactly. Literal use with Wrapped style puts the
        ''' parameters inside one element named after the operation, in the request namespace. Every
        ''' operation in this class also carries CompressionSoapExtension.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetAdjEligContactByStateWicID"& _ 
            "andScreenDate", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetAdjEligContactByStateWicIDandScreenDate(ByVal StateWicID As String, ByVal ScreenDate As Date) As String
            ' Invoke blocks until the response arrives and throws on a SOAP fault or transport
            ' error. The string must equal this method's own name, because Invoke reads the
            ' attribute above from it. The array order must be StateWicID first, then ScreenDate,
            ' because the values are matched to the parameters by position. ScreenDate is sent in
            ' xsd:dateTime form.
            Dim results() As Object = Me.Invoke("GetAdjEligContactByStateWicIDandScreenDate", New Object() {StateWicID, ScreenDate})
            ' Element 0 of the results array holds the deserialized return value. If the response
            ' carried no value, it stays Nothing after the CType to String.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' BeginInvoke returns at once. callback runs when the response arrives, and asyncState
        ''' comes back through the returned IAsyncResult's AsyncState. The same operation name and
        ''' argument order rules as the blocking call apply.
        ''' </summary>
        Public Function BeginGetAdjEligContactByStateWicIDandScreenDate(ByVal StateWicID As String, ByVal ScreenDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAdjEligContactByStateWicIDandScreenDate", New Object() {StateWicID, ScreenDate}, callback, asyncState)
        End Function
        
        Public Function EndGetAdjEligContactByStateWicIDandScreenDate(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke must get the IAsyncResult from the matching Begin call. It waits if the
            ' call has not finished, and it rethrows any fault or transport error from the call
            ' here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends Nothing as userState, so the Completed event reports Nothing in UserState and the
        ''' caller cannot tell overlapping calls apart by state.
        ''' </summary>
        Public Overloads Sub GetAdjEligContactByStateWicIDandScreenDateAsync(ByVal StateWicID As String, ByVal ScreenDate As Date)
            Me.GetAdjEligContactByStateWicIDandScreenDateAsync(StateWicID, ScreenDate, Nothing)
        End Sub
        
        Public Overloads Sub GetAdjEligContactByStateWicIDandScreenDateAsync(ByVal StateWicID As String, ByVal ScreenDate As Date, ByVal userState As Object)
            ' AddressOf makes a new delegate each time it runs, so the delegate is created once,
            ' kept in the field and reused by every later Async call on this instance.
            If (Me.GetAdjEligContactByStateWicIDandScreenDateOperationCompleted Is Nothing) Then
                Me.GetAdjEligContactByStateWicIDandScreenDateOperationCompleted = AddressOf Me.OnGetAdjEligContactByStateWicIDandScreenDateOperationCompleted
            End If
            ' InvokeAsync returns right away. The base class captures the current synchronization
            ' context, so the completion delegate is posted back to it, for example to the UI
            ' thread that started the call. A non-null userState must be unique among calls still
            ' pending on this instance, or the base class rejects it.
            Me.InvokeAsync("GetAdjEligContactByStateWicIDandScreenDate", New Object() {StateWicID, ScreenDate}, Me.GetAdjEligContactByStateWicIDandScreenDateOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAdjEligContactByStateWicIDandScreenDateOperationCompleted(ByVal arg As Object)
            ' The Nothing test reads the hidden backing field of the Completed event. With no
            ' subscribers, nothing is raised, so the result and any error of the call are dropped
            ' without notice.
            If (Not (Me.GetAdjEligContactByStateWicIDandScreenDateCompletedEvent) Is Nothing) Then
                ' The base class always passes an InvokeCompletedEventArgs here, so the cast
                ' carries the results array, error, cancellation flag and userState unchanged.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed together with Results. Subscribers should check
                ' them before using the result, since a failed call reports its failure here
                ' instead of throwing.
                RaiseEvent GetAdjEligContactByStateWicIDandScreenDateCompleted(Me, New GetAdjEligContactByStateWicIDandScreenDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The attributes are listed in the other order here, which has no effect on behaviour.
        ''' With no parameters, the wrapped request element is sent empty.
        ''' </summary>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetAdjunctiveIDsFromContacts", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAdjunctiveIDsFromContacts() As String
            ' New Object(-1) {} is an array with upper bound -1, so it has zero elements, which
            ' matches the empty parameter list of this method.
            Dim results() As Object = Me.Invoke("GetAdjunctiveIDsFromContacts", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetAdjunctiveIDsFromContacts(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The empty argument array must stay in step with the blocking call, since the same
            ' metadata is used for both.
            Return Me.BeginInvoke("GetAdjunctiveIDsFromContacts", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetAdjunctiveIDsFromContacts(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetAdjunctiveIDsFromContactsAsync()
            ' Forwards Nothing as userState, in the same way as the other single-argument Async
            ' overloads.
            Me.GetAdjunctiveIDsFromContactsAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetAdjunctiveIDsFromContactsAsync(ByVal userState As Object)
            ' Reuses the cached completion delegate, as in the first operation.
            If (Me.GetAdjunctiveIDsFromContactsOperationCompleted Is Nothing) Then
                Me.GetAdjunctiveIDsFromContactsOperationCompleted = AddressOf Me.OnGetAdjunctiveIDsFromContactsOperationCompleted
            End If
            Me.InvokeAsync("GetAdjunctiveIDsFromContacts", New Object(-1) {}, Me.GetAdjunctiveIDsFromContactsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAdjunctiveIDsFromContactsOperationCompleted(ByVal arg As Object)
            ' With no subscribers, the returned string is discarded.
            If (Not (Me.GetAdjunctiveIDsFromContactsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAdjunctiveIDsFromContactsCompleted(Me, New GetAdjunctiveIDsFromContactsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action URI is again joined from two pieces, and the break falls inside the word, so
        ''' both parts must be kept whole when edited.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveAdjunctiveEligibilityContac"& _ 
            "t", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function SaveAdjunctiveEligibilityContact(ByVal ds As System.Data.DataSet) As System.Data.DataSet
            ' The DataSet is serialized by the XML serializer together with its schema. The
            ' DataSet that comes back is built fresh from the response, so changes made by the
            ' service show up only in the returned object and not in ds.
            Dim results() As Object = Me.Invoke("SaveAdjunctiveEligibilityContact", New Object() {ds})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginSaveAdjunctiveEligibilityContact(ByVal ds As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveAdjunctiveEligibilityContact", New Object() {ds}, callback, asyncState)
        End Function
        
        Public Function EndSaveAdjunctiveEligibilityContact(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The cast assumes element 0 holds a DataSet. A response with no value gives Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub SaveAdjunctiveEligibilityContactAsync(ByVal ds As System.Data.DataSet)
            Me.SaveAdjunctiveEligibilityContactAsync(ds, Nothing)
        End Sub
        
        Public Overloads Sub SaveAdjunctiveEligibilityContactAsync(ByVal ds As System.Data.DataSet, ByVal userState As Object)
            If (Me.SaveAdjunctiveEligibilityContactOperationCompleted Is Nothing) Then
                Me.SaveAdjunctiveEligibilityContactOperationCompleted = AddressOf Me.OnSaveAdjunctiveEligibilityContactOperationCompleted
            End If
            ' ds is held in the argument array until the request is serialized, so changing it
            ' between this call and the send can affect what is transmitted.
            Me.InvokeAsync("SaveAdjunctiveEligibilityContact", New Object() {ds}, Me.SaveAdjunctiveEligibilityContactOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveAdjunctiveEligibilityContactOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveAdjunctiveEligibilityContactCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event args carry the returned DataSet inside Results, along with the error
                ' and cancellation state.
                RaiseEvent SaveAdjunctiveEligibilityContactCompleted(Me, New SaveAdjunctiveEligibilityContactCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/LoadEBTHouseholdID", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LoadEBTHouseholdID(ByVal panNumber As String, ByVal computerName As String) As String
            ' Both values are strings, and the order panNumber then computerName must match the
            ' service's parameter order.
            Dim results() As Object = Me.Invoke("LoadEBTHouseholdID", New Object() {panNumber, computerName})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginLoadEBTHouseholdID(ByVal panNumber As String, ByVal computerName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument order is the same as in the blocking call, and the same operation name
            ' is used so the same metadata applies.
            Return Me.BeginInvoke("LoadEBTHouseholdID", New Object() {panNumber, computerName}, callback, asyncState)
        End Function
        
        Public Function EndLoadEBTHouseholdID(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub LoadEBTHouseholdIDAsync(ByVal panNumber As String, ByVal computerName As String)
            Me.LoadEBTHouseholdIDAsync(panNumber, computerName, Nothing)
        End Sub
        
        Public Overloads Sub LoadEBTHouseholdIDAsync(ByVal panNumber As String, ByVal computerName As String, ByVal userState As Object)
            If (Me.LoadEBTHouseholdIDOperationCompleted Is Nothing) Then
                Me.LoadEBTHouseholdIDOperationCompleted = AddressOf Me.OnLoadEBTHouseholdIDOperationCompleted
            End If
            ' This uses the same operation name and argument order as the blocking form.
            Me.InvokeAsync("LoadEBTHouseholdID", New Object() {panNumber, computerName}, Me.LoadEBTHouseholdIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnLoadEBTHouseholdIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.LoadEBTHouseholdIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event is raised only when a handler is attached, like the others.
                RaiseEvent LoadEBTHouseholdIDCompleted(Me, New LoadEBTHouseholdIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/EbtResetBadPinCount", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function EbtResetBadPinCount(ByVal panNumber As String, ByVal computerName As String) As String
            ' The parameter shape is the same as LoadEBTHouseholdID, so only the operation name
            ' string decides which service action runs. Swapping the two strings would still
            ' compile, but the wrong action would run.
            Dim results() As Object = Me.Invoke("EbtResetBadPinCount", New Object() {panNumber, computerName})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginEbtResetBadPinCount(ByVal panNumber As String, ByVal computerName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The operation name string here has to match the blocking method above exactly.
            Return Me.BeginInvoke("EbtResetBadPinCount", New Object() {panNumber, computerName}, callback, asyncState)
        End Function
        
        Public Function EndEbtResetBadPinCount(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub EbtResetBadPinCountAsync(ByVal panNumber As String, ByVal computerName As String)
            Me.EbtResetBadPinCountAsync(panNumber, computerName, Nothing)
        End Sub
        
        Public Overloads Sub EbtResetBadPinCountAsync(ByVal panNumber As String, ByVal computerName As String, ByVal userState As Object)
            If (Me.EbtResetBadPinCountOperationCompleted Is Nothing) Then
                Me.EbtResetBadPinCountOperationCompleted = AddressOf Me.OnEbtResetBadPinCountOperationCompleted
            End If
            ' The cached delegate and the userState rules are the same as in the first operation.
            Me.InvokeAsync("EbtResetBadPinCount", New Object() {panNumber, computerName}, Me.EbtResetBadPinCountOperationCompleted, userState)
        End Sub
        
        Private Sub OnEbtResetBadPinCountOperationCompleted(ByVal arg As Object)
            If (Not (Me.EbtResetBadPinCountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent EbtResetBadPinCountCompleted(Me, New EbtResetBadPinCountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/LoadEBTHouseholdAccount", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LoadEBTHouseholdAccount(ByVal householdID As String, ByVal computerName As String, ByVal includeAlternate As Boolean) As String
            ' includeAlternate is sent in xsd:boolean form, as true or false. The order is
            ' householdID, computerName, includeAlternate.
            Dim results() As Object = Me.Invoke("LoadEBTHouseholdAccount", New Object() {householdID, computerName, includeAlternate})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginLoadEBTHouseholdAccount(ByVal householdID As String, ByVal computerName As String, ByVal includeAlternate As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The three values are packed in the same order as the blocking call.
            Return Me.BeginInvoke("LoadEBTHouseholdAccount", New Object() {householdID, computerName, includeAlternate}, callback, asyncState)
        End Function
        
        Public Function EndLoadEBTHouseholdAccount(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub LoadEBTHouseholdAccountAsync(ByVal householdID As String, ByVal computerName As String, ByVal includeAlternate As Boolean)
            Me.LoadEBTHouseholdAccountAsync(householdID, computerName, includeAlternate, Nothing)
        End Sub
        
        Public Overloads Sub LoadEBTHouseholdAccountAsync(ByVal householdID As String, ByVal computerName As String, ByVal includeAlternate As Boolean, ByVal userState As Object)
            If (Me.LoadEBTHouseholdAccountOperationCompleted Is Nothing) Then
                Me.LoadEBTHouseholdAccountOperationCompleted = AddressOf Me.OnLoadEBTHouseholdAccountOperationCompleted
            End If
            ' The Async form sends the same three-element array, with userState kept separate from
            ' the SOAP arguments.
            Me.InvokeAsync("LoadEBTHouseholdAccount", New Object() {householdID, computerName, includeAlternate}, Me.LoadEBTHouseholdAccountOperationCompleted, userState)
        End Sub
        
        Private Sub OnLoadEBTHouseholdAccountOperationCompleted(ByVal arg As Object)
            If (Not (Me.LoadEBTHouseholdAccountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LoadEBTHouseholdAccountCompleted(Me, New LoadEBTHouseholdAccountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveEBTHouseholdAccount", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function SaveEBTHouseholdAccount(ByVal dsXML As String) As String
            ' dsXML travels as string content, so the XML serializer escapes any markup in it
            ' instead of sending it as nested elements. The service receives it as text.
            Dim results() As Object = Me.Invoke("SaveEBTHouseholdAccount", New Object() {dsXML})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveEBTHouseholdAccount(ByVal dsXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveEBTHouseholdAccount", New Object() {dsXML}, callback, asyncState)
        End Function
        
        Public Function EndSaveEBTHouseholdAccount(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The reply is also a string, so the caller parses any XML it contains.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveEBTHouseholdAccountAsync(ByVal dsXML As String)
            Me.SaveEBTHouseholdAccountAsync(dsXML, Nothing)
        End Sub
        
        Public Overloads Sub SaveEBTHouseholdAccountAsync(ByVal dsXML As String, ByVal userState As Object)
            If (Me.SaveEBTHouseholdAccountOperationCompleted Is Nothing) Then
                Me.SaveEBTHouseholdAccountOperationCompleted = AddressOf Me.OnSaveEBTHouseholdAccountOperationCompleted
            End If
            ' The same dsXML string is escaped the same way on the asynchronous path.
            Me.InvokeAsync("SaveEBTHouseholdAccount", New Object() {dsXML}, Me.SaveEBTHouseholdAccountOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveEBTHouseholdAccountOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveEBTHouseholdAccountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveEBTHouseholdAccountCompleted(Me, New SaveEBTHouseholdAccountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetProxyData", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetProxyData(ByVal householdID As String) As String
            ' householdID is the only argument, so the array has one element.
            Dim results() As Object = Me.Invoke("GetProxyData", New Object() {householdID})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetProxyData(ByVal householdID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetProxyData", New Object() {householdID}, callback, asyncState)
        End Function
        
        Public Function EndGetProxyData(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetProxyDataAsync(ByVal householdID As String)
            Me.GetProxyDataAsync(householdID, Nothing)
        End Sub
        
        Public Overloads Sub GetProxyDataAsync(ByVal householdID As String, ByVal userState As Object)
            If (Me.GetProxyDataOperationCompleted Is Nothing) Then
                Me.GetProxyDataOperationCompleted = AddressOf Me.OnGetProxyDataOperationCompleted
            End If
            ' The cached delegate and the userState rules are the same as in the other Async
            ' forms.
            Me.InvokeAsync("GetProxyData", New Object() {householdID}, Me.GetProxyDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetProxyDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetProxyDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetProxyDataCompleted(Me, New GetProxyDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetProxyDOB", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetProxyDOB(ByVal stateWidId As String, ByVal sequenceNumber As String) As String
            ' stateWidId and sequenceNumber are both strings, so the client applies no numeric or
            ' format check to the sequence number before sending it.
            Dim results() As Object = Me.Invoke("GetProxyDOB", New Object() {stateWidId, sequenceNumber})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetProxyDOB(ByVal stateWidId As String, ByVal sequenceNumber As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The order stateWidId then sequenceNumber must match the blocking call.
            Return Me.BeginInvoke("GetProxyDOB", New Object() {stateWidId, sequenceNumber}, callback, asyncState)
        End Function
        
        Public Function EndGetProxyDOB(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetProxyDOBAsync(ByVal stateWidId As String, ByVal sequenceNumber As String)
            Me.GetProxyDOBAsync(stateWidId, sequenceNumber, Nothing)
        End Sub
        
        Public Overloads Sub GetProxyDOBAsync(ByVal stateWidId As String, ByVal sequenceNumber As String, ByVal userState As Object)
            If (Me.GetProxyDOBOperationCompleted Is Nothing) Then
                Me.GetProxyDOBOperationCompleted = AddressOf Me.OnGetProxyDOBOperationCompleted
            End If
            ' This sends the same two-element array as the blocking form.
            Me.InvokeAsync("GetProxyDOB", New Object() {stateWidId, sequenceNumber}, Me.GetProxyDOBOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetProxyDOBOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetProxyDOBCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetProxyDOBCompleted(Me, New GetProxyDOBCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveProxyDOB", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveProxyDOB(ByVal stateWicID As String, ByVal proxySeqNumber As String, ByVal dateOfBirth As String) As String
            ' dateOfBirth is sent as a string, so no date formatting is applied here, unlike the
            ' Date parameter ScreenDate. The caller chooses the text format the service expects.
            Dim results() As Object = Me.Invoke("SaveProxyDOB", New Object() {stateWicID, proxySeqNumber, dateOfBirth})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveProxyDOB(ByVal stateWicID As String, ByVal proxySeqNumber As String, ByVal dateOfBirth As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument order stateWicID, proxySeqNumber, dateOfBirth is shared by all forms of
            ' this operation.
            Return Me.BeginInvoke("SaveProxyDOB", New Object() {stateWicID, proxySeqNumber, dateOfBirth}, callback, asyncState)
        End Function
        
        Public Function EndSaveProxyDOB(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveProxyDOBAsync(ByVal stateWicID As String, ByVal proxySeqNumber As String, ByVal dateOfBirth As String)
            Me.SaveProxyDOBAsync(stateWicID, proxySeqNumber, dateOfBirth, Nothing)
        End Sub
        
        Public Overloads Sub SaveProxyDOBAsync(ByVal stateWicID As String, ByVal proxySeqNumber As String, ByVal dateOfBirth As String, ByVal userState As Object)
            If (Me.SaveProxyDOBOperationCompleted Is Nothing) Then
                Me.SaveProxyDOBOperationCompleted = AddressOf Me.OnSaveProxyDOBOperationCompleted
            End If
            ' The completion delegate is created on the first call and reused after that. A
            ' non-null userState must not repeat while an earlier call is still pending.
            Me.InvokeAsync("SaveProxyDOB", New Object() {stateWicID, proxySeqNumber, dateOfBirth}, Me.SaveProxyDOBOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveProxyDOBOperationCompleted(ByVal arg As Object)
            ' Without subscribers, the outcome of the save, including any error, is not reported
            ' anywhere.
            If (Not (Me.SaveProxyDOBCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveProxyDOBCompleted(Me, New SaveProxyDOBCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
