' Client-side proxy methods that call vendor operations on a SOAP service over HTTP. Each
' operation sends simple values or strings that carry XML and gets a single string back. An
' operation comes in up to three forms: a blocking call through Invoke, a Begin/End pair through
' BeginInvoke and EndInvoke, and an event-based Async overload. The Async form routes completion
' through a private callback into a typed Completed event. Each Async path keeps its own
' completion delegate field, built on first use and reused afterwards. Whether a result is
' delivered at all depends on the event's backing field.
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
        
        ''' <summary>
        ''' The SOAP action and both namespaces must equal what the service publishes. With Literal
        ''' use and Wrapped style, the arguments travel inside one request element named after the
        ''' operation, each as a child element named after its parameter, so renaming a parameter
        ''' changes the XML that is sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveVendorTerminationFollowupActivity"& _ 
            "", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtension()>  _
        Public Function SaveVendorTerminationFollowupActivity(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal termDisqualificationXml As String) As String
            ' Invoke matches this object array to the method's parameters by position, so the
            ' order startDate, parentId, isEvent, termDisqualificationXml must follow the
            ' signature. A server fault surfaces here as a thrown SoapException, not as a return
            ' value.
            Dim results() As Object = Me.Invoke("SaveVendorTerminationFollowupActivity", New Object() {startDate, parentId, isEvent, termDisqualificationXml})
            ' With Wrapped style the response holds only the return value, so element zero is that
            ' string. A nil or absent result converts to Nothing rather than throwing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking. The callback runs when the reply arrives, and
        ''' asyncState comes back on the returned IAsyncResult, which must later be passed to
        ''' EndSaveVendorTerminationFollowupActivity to collect the string.
        ''' </summary>
        Public Function BeginSaveVendorTerminationFollowupActivity(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal termDisqualificationXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveVendorTerminationFollowupActivity", New Object() {startDate, parentId, isEvent, termDisqualificationXml}, callback, asyncState)
        End Function
        
        Public Function EndSaveVendorTerminationFollowupActivity(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the request is still running and rethrows any fault or transport
            ' error, so exceptions appear here rather than in the Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState; the reply still arrives only through the
        ''' SaveVendorTerminationFollowupActivityCompleted event.
        ''' </summary>
        Public Overloads Sub SaveVendorTerminationFollowupActivityAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal termDisqualificationXml As String)
            Me.SaveVendorTerminationFollowupActivityAsync(startDate, parentId, isEvent, termDisqualificationXml, Nothing)
        End Sub
        
        Public Overloads Sub SaveVendorTerminationFollowupActivityAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal termDisqualificationXml As String, ByVal userState As Object)
            ' The completion delegate is created on the first Async call and kept in the field, so
            ' every later call reuses that same delegate.
            If (Me.SaveVendorTerminationFollowupActivityOperationCompleted Is Nothing) Then
                Me.SaveVendorTerminationFollowupActivityOperationCompleted = AddressOf Me.OnSaveVendorTerminationFollowupActivityOperationCompleted
            End If
            ' InvokeAsync returns at once. When the request finishes, the cached delegate receives
            ' an InvokeCompletedEventArgs on the synchronization context captured at this call.
            ' userState lets a caller match the event to this request or pass it to CancelAsync.
            Me.InvokeAsync("SaveVendorTerminationFollowupActivity", New Object() {startDate, parentId, isEvent, termDisqualificationXml}, Me.SaveVendorTerminationFollowupActivityOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveVendorTerminationFollowupActivityOperationCompleted(ByVal arg As Object)
            ' In Visual Basic an event's delegate is held in a field named after it plus Event.
            ' When nothing is subscribed that field is Nothing, and the reply, including any
            ' error, is dropped without notice.
            If (Not (Me.SaveVendorTerminationFollowupActivityCompletedEvent) Is Nothing) Then
                ' InvokeAsync passes this type to its callback, carrying Results, Error, Cancelled
                ' and UserState.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' All four values are copied into the operation's own event args. Handlers should
                ' check Error and Cancelled first, because Results has no usable value when the
                ' call failed or was cancelled.
                RaiseEvent SaveVendorTerminationFollowupActivityCompleted(Me, New SaveVendorTerminationFollowupActivityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same request shape as SaveVendorTerminationFollowupActivity plus a fifth Boolean. The
        ''' name isDisqaulified is also the element name sent to the service, so changing its
        ''' spelling would change the message.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveTermDisqualificationFollowup", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtension()>  _
        Public Function SaveTermDisqualificationFollowup(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal termDisqualificationXml As String, ByVal isDisqaulified As Boolean) As String
            ' Five arguments in signature order; dropping or reordering one breaks the positional
            ' match inside Invoke.
            Dim results() As Object = Me.Invoke("SaveTermDisqualificationFollowup", New Object() {startDate, parentId, isEvent, termDisqualificationXml, isDisqaulified})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes the same five values before callback and asyncState. Pair each returned
        ''' IAsyncResult with one call to EndSaveTermDisqualificationFollowup.
        ''' </summary>
        Public Function BeginSaveTermDisqualificationFollowup(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal termDisqualificationXml As String, ByVal isDisqaulified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveTermDisqualificationFollowup", New Object() {startDate, parentId, isEvent, termDisqualificationXml, isDisqaulified}, callback, asyncState)
        End Function
        
        Public Function EndSaveTermDisqualificationFollowup(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the reply is in if it has not yet arrived, then yields element zero of
            ' the unpacked response.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveTermDisqualificationFollowupAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal termDisqualificationXml As String, ByVal isDisqaulified As Boolean)
            Me.SaveTermDisqualificationFollowupAsync(startDate, parentId, isEvent, termDisqualificationXml, isDisqaulified, Nothing)
        End Sub
        
        Public Overloads Sub SaveTermDisqualificationFollowupAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal termDisqualificationXml As String, ByVal isDisqaulified As Boolean, ByVal userState As Object)
            ' Same one-time creation of the completion delegate as the other Async paths in this
            ' class.
            If (Me.SaveTermDisqualificationFollowupOperationCompleted Is Nothing) Then
                Me.SaveTermDisqualificationFollowupOperationCompleted = AddressOf Me.OnSaveTermDisqualificationFollowupOperationCompleted
            End If
            ' The argument array must mirror the blocking call exactly, since both forms go
            ' through the same operation description.
            Me.InvokeAsync("SaveTermDisqualificationFollowup", New Object() {startDate, parentId, isEvent, termDisqualificationXml, isDisqaulified}, Me.SaveTermDisqualificationFollowupOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveTermDisqualificationFollowupOperationCompleted(ByVal arg As Object)
            ' With no subscriber to SaveTermDisqualificationFollowupCompleted the outcome is
            ' discarded. Subscribe before calling the Async overload so a fast reply is not
            ' missed.
            If (Not (Me.SaveTermDisqualificationFollowupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveTermDisqualificationFollowupCompleted(Me, New SaveTermDisqualificationFollowupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The attributes are listed in the reverse order from the methods above. Attribute order
        ''' has no effect, so this operation is bound the same way.
        ''' </summary>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveStampReturned", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveStampReturned(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal stampReturnedXml As String) As String
            ' stampReturnedXml travels as a plain string element, so the XML serializer escapes
            ' any markup inside it instead of embedding it.
            Dim results() As Object = Me.Invoke("SaveStampReturned", New Object() {startDate, parentId, isEvent, stampReturnedXml})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Non-blocking form of SaveStampReturned. asyncState is handed back untouched on the
        ''' IAsyncResult for the callback to use.
        ''' </summary>
        Public Function BeginSaveStampReturned(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal stampReturnedXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveStampReturned", New Object() {startDate, parentId, isEvent, stampReturnedXml}, callback, asyncState)
        End Function
        
        Public Function EndSaveStampReturned(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any fault from the matching BeginSaveStampReturned request before the first
            ' result is converted to String.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveStampReturnedAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal stampReturnedXml As String)
            Me.SaveStampReturnedAsync(startDate, parentId, isEvent, stampReturnedXml, Nothing)
        End Sub
        
        Public Overloads Sub SaveStampReturnedAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal stampReturnedXml As String, ByVal userState As Object)
            If (Me.SaveStampReturnedOperationCompleted Is Nothing) Then
                Me.SaveStampReturnedOperationCompleted = AddressOf Me.OnSaveStampReturnedOperationCompleted
            End If
            ' Several requests can be in flight at once. All of them complete through the single
            ' shared callback and are told apart only by the userState each caller passed.
            Me.InvokeAsync("SaveStampReturned", New Object() {startDate, parentId, isEvent, stampReturnedXml}, Me.SaveStampReturnedOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveStampReturnedOperationCompleted(ByVal arg As Object)
            ' Results arriving with no handler attached to SaveStampReturnedCompleted are lost,
            ' including failures.
            If (Not (Me.SaveStampReturnedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveStampReturnedCompleted(Me, New SaveStampReturnedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Read operation keyed by one Integer. The reply string is returned exactly as the service
        ''' sends it, with no parsing here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetStampReturned", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtension()>  _
        Public Function GetStampReturned(ByVal stampreturnedID As Integer) As String
            ' A single-element array, because the operation has one parameter; its position must
            ' stay zero.
            Dim results() As Object = Me.Invoke("GetStampReturned", New Object() {stampreturnedID})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The Integer key goes first, then callback and asyncState, which are used only on the
        ''' client side and are not sent.
        ''' </summary>
        Public Function BeginGetStampReturned(ByVal stampreturnedID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetStampReturned", New Object() {stampreturnedID}, callback, asyncState)
        End Function
        
        Public Function EndGetStampReturned(ByVal asyncResult As System.IAsyncResult) As String
            ' Converts element zero of the finished response; calling this with an IAsyncResult
            ' from a different Begin method gives no valid result.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetStampReturnedAsync(ByVal stampreturnedID As Integer)
            Me.GetStampReturnedAsync(stampreturnedID, Nothing)
        End Sub
        
        Public Overloads Sub GetStampReturnedAsync(ByVal stampreturnedID As Integer, ByVal userState As Object)
            If (Me.GetStampReturnedOperationCompleted Is Nothing) Then
                Me.GetStampReturnedOperationCompleted = AddressOf Me.OnGetStampReturnedOperationCompleted
            End If
            ' Reuses the cached GetStampReturnedOperationCompleted delegate, which was created on
            ' the first call if needed.
            Me.InvokeAsync("GetStampReturned", New Object() {stampreturnedID}, Me.GetStampReturnedOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetStampReturnedOperationCompleted(ByVal arg As Object)
            ' Delivery depends on at least one handler being attached to
            ' GetStampReturnedCompleted.
            If (Not (Me.GetStampReturnedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetStampReturnedCompleted(Me, New GetStampReturnedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Lookup of one training record by Integer id, bound with the same namespaces, literal use
        ''' and extension attribute as the stamp calls.
        ''' </summary>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetSpecialTraining", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSpecialTraining(ByVal specialTrainingId As Integer) As String
            ' The positional array holds specialTrainingId alone, which matches the
            ' single-parameter signature.
            Dim results() As Object = Me.Invoke("GetSpecialTraining", New Object() {specialTrainingId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Non-blocking start of GetSpecialTraining; the IAsyncResult returned here is the only way
        ''' to collect the reply.
        ''' </summary>
        Public Function BeginGetSpecialTraining(ByVal specialTrainingId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSpecialTraining", New Object() {specialTrainingId}, callback, asyncState)
        End Function
        
        Public Function EndGetSpecialTraining(ByVal asyncResult As System.IAsyncResult) As String
            ' Any SOAP fault from the service is raised here, not in BeginGetSpecialTraining.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetSpecialTrainingAsync(ByVal specialTrainingId As Integer)
            Me.GetSpecialTrainingAsync(specialTrainingId, Nothing)
        End Sub
        
        Public Overloads Sub GetSpecialTrainingAsync(ByVal specialTrainingId As Integer, ByVal userState As Object)
            If (Me.GetSpecialTrainingOperationCompleted Is Nothing) Then
                Me.GetSpecialTrainingOperationCompleted = AddressOf Me.OnGetSpecialTrainingOperationCompleted
            End If
            ' Completion flows into OnGetSpecialTrainingOperationCompleted, which then raises the
            ' typed event.
            Me.InvokeAsync("GetSpecialTraining", New Object() {specialTrainingId}, Me.GetSpecialTrainingOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSpecialTrainingOperationCompleted(ByVal arg As Object)
            ' Skipped entirely when no handler is attached, so the cast and event args are never
            ' built in that case.
            If (Not (Me.GetSpecialTrainingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSpecialTrainingCompleted(Me, New GetSpecialTrainingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The reply is a String, not a Boolean, so callers must interpret whatever text the
        ''' service returns.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/HasScheduledTraining", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtension()>  _
        Public Function HasScheduledTraining(ByVal trainingType As String, ByVal vendorId As String) As String
            ' Both keys are strings, trainingType before vendorId, matching the element order of
            ' the request.
            Dim results() As Object = Me.Invoke("HasScheduledTraining", New Object() {trainingType, vendorId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The two string keys are sent in the same order as in the blocking call, followed by the
        ''' client-only callback and state.
        ''' </summary>
        Public Function BeginHasScheduledTraining(ByVal trainingType As String, ByVal vendorId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("HasScheduledTraining", New Object() {trainingType, vendorId}, callback, asyncState)
        End Function
        
        Public Function EndHasScheduledTraining(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke gives back the unpacked response array; element zero is the string answer.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub HasScheduledTrainingAsync(ByVal trainingType As String, ByVal vendorId As String)
            Me.HasScheduledTrainingAsync(trainingType, vendorId, Nothing)
        End Sub
        
        Public Overloads Sub HasScheduledTrainingAsync(ByVal trainingType As String, ByVal vendorId As String, ByVal userState As Object)
            If (Me.HasScheduledTrainingOperationCompleted Is Nothing) Then
                Me.HasScheduledTrainingOperationCompleted = AddressOf Me.OnHasScheduledTrainingOperationCompleted
            End If
            ' userState is returned in HasScheduledTrainingCompletedEventArgs so a handler can
            ' tell which pair of keys this reply belongs to.
            Me.InvokeAsync("HasScheduledTraining", New Object() {trainingType, vendorId}, Me.HasScheduledTrainingOperationCompleted, userState)
        End Sub
        
        Private Sub OnHasScheduledTrainingOperationCompleted(ByVal arg As Object)
            ' With no handler on HasScheduledTrainingCompleted the answer is never surfaced.
            If (Not (Me.HasScheduledTrainingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent HasScheduledTrainingCompleted(Me, New HasScheduledTrainingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The class knows this operation by the MessageName SaveTrainingAttended1, while
        ''' RequestElementName and ResponseElementName keep the wire names SaveTrainingNewAttended
        ''' and SaveTrainingNewAttendedResponse. The return-value attribute maps the
        ''' SaveTrainingNewAttendedResult element to the returned string. All these names must stay
        ''' in step for client and service to agree.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveTrainingNewAttended", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped, RequestElementName:="SaveTrainingNewAttended", ResponseElementName:="SaveTrainingNewAttendedResponse"),  _
         CompressionSoapExtension(),  _
         System.Web.Services.WebMethod(MessageName:="SaveTrainingAttended1")>  _
        Public Function SaveTrainingAttended(ByVal dateAttendedXml As String) As <System.Xml.Serialization.XmlElement("SaveTrainingNewAttendedResult")> String
            ' Invoke is given the MessageName, not the method name SaveTrainingAttended, because
            ' the lookup inside Invoke uses that name.
            Dim results() As Object = Me.Invoke("SaveTrainingAttended1", New Object() {dateAttendedXml})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin, End and Async keep the 1 suffix of the MessageName rather than the public name of
        ''' the blocking method.
        ''' </summary>
        Public Function BeginSaveTrainingAttended1(ByVal dateAttendedXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveTrainingAttended1", New Object() {dateAttendedXml}, callback, asyncState)
        End Function
        
        Public Function EndSaveTrainingAttended1(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns element zero, which was read from the SaveTrainingNewAttendedResult element
            ' of the reply.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveTrainingAttended1Async(ByVal dateAttendedXml As String)
            Me.SaveTrainingAttended1Async(dateAttendedXml, Nothing)
        End Sub
        
        Public Overloads Sub SaveTrainingAttended1Async(ByVal dateAttendedXml As String, ByVal userState As Object)
            If (Me.SaveTrainingAttended1OperationCompleted Is Nothing) Then
                Me.SaveTrainingAttended1OperationCompleted = AddressOf Me.OnSaveTrainingAttended1OperationCompleted
            End If
            ' InvokeAsync also takes the MessageName, so renaming the blocking method alone leaves
            ' this path working, but changing the MessageName would break it.
            Me.InvokeAsync("SaveTrainingAttended1", New Object() {dateAttendedXml}, Me.SaveTrainingAttended1OperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveTrainingAttended1OperationCompleted(ByVal arg As Object)
            ' Raises SaveTrainingAttended1Completed, named after the MessageName; handlers must
            ' subscribe to that name.
            If (Not (Me.SaveTrainingAttended1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveTrainingAttended1Completed(Me, New SaveTrainingAttended1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' One string argument and a string reply. The parameter name otherOwnershipStructure
        ''' doubles as the request's child element name.
        ''' </summary>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveOtherOwnershipStructure", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveOtherOwnershipStructure(ByVal otherOwnershipStructure As String) As String
            ' The positional array carries the single string unchanged; escaping happens during
            ' serialization, not here.
            Dim results() As Object = Me.Invoke("SaveOtherOwnershipStructure", New Object() {otherOwnershipStructure})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous start that must be matched by EndSaveOtherOwnershipStructure with the same
        ''' IAsyncResult.
        ''' </summary>
        Public Function BeginSaveOtherOwnershipStructure(ByVal otherOwnershipStructure As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveOtherOwnershipStructure", New Object() {otherOwnershipStructure}, callback, asyncState)
        End Function
        
        Public Function EndSaveOtherOwnershipStructure(ByVal asyncResult As System.IAsyncResult) As String
            ' A fault from the save surfaces as an exception from this call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveOtherOwnershipStructureAsync(ByVal otherOwnershipStructure As String)
            Me.SaveOtherOwnershipStructureAsync(otherOwnershipStructure, Nothing)
        End Sub
        
        Public Overloads Sub SaveOtherOwnershipStructureAsync(ByVal otherOwnershipStructure As String, ByVal userState As Object)
            If (Me.SaveOtherOwnershipStructureOperationCompleted Is Nothing) Then
                Me.SaveOtherOwnershipStructureOperationCompleted = AddressOf Me.OnSaveOtherOwnershipStructureOperationCompleted
            End If
            ' The shared delegate field lets repeated saves reuse one callback; each request is
            ' identified only by its userState.
            Me.InvokeAsync("SaveOtherOwnershipStructure", New Object() {otherOwnershipStructure}, Me.SaveOtherOwnershipStructureOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveOtherOwnershipStructureOperationCompleted(ByVal arg As Object)
            ' No handler means the save result and any error are silently dropped.
            If (Not (Me.SaveOtherOwnershipStructureCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveOtherOwnershipStructureCompleted(Me, New SaveOtherOwnershipStructureCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' vendorId is a String here, as in HasScheduledTraining, while the stamp and special
        ''' training lookups take Integer ids.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendor", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtension()>  _
        Public Function GetVendor(ByVal vendorId As String) As String
            ' The single String key is sent as its own element named vendorId.
            Dim results() As Object = Me.Invoke("GetVendor", New Object() {vendorId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts GetVendor without blocking the caller's thread.
        ''' </summary>
        Public Function BeginGetVendor(ByVal vendorId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetVendor", New Object() {vendorId}, callback, asyncState)
        End Function
        
        Public Function EndGetVendor(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks if needed, rethrows faults, and returns the vendor reply string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetVendorAsync(ByVal vendorId As String)
            Me.GetVendorAsync(vendorId, Nothing)
        End Sub
        
        Public Overloads Sub GetVendorAsync(ByVal vendorId As String, ByVal userState As Object)
            If (Me.GetVendorOperationCompleted Is Nothing) Then
                Me.GetVendorOperationCompleted = AddressOf Me.OnGetVendorOperationCompleted
            End If
            ' Completion is marshalled through OnGetVendorOperationCompleted to
            ' GetVendorCompleted.
            Me.InvokeAsync("GetVendor", New Object() {vendorId}, Me.GetVendorOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVendorOperationCompleted(ByVal arg As Object)
            ' Without a subscriber the fetched vendor string is discarded.
            If (Not (Me.GetVendorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVendorCompleted(Me, New GetVendorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' letterId is a String key; attribute order differs from some neighbouring methods but has
        ''' no effect on binding.
        ''' </summary>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetLetter", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLetter(ByVal letterId As String) As String
            ' One-element argument array matching the single letterId parameter.
            Dim results() As Object = Me.Invoke("GetLetter", New Object() {letterId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The request goes out without waiting; the reply is collected through EndGetLetter.
        ''' </summary>
        Public Function BeginGetLetter(ByVal letterId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetLetter", New Object() {letterId}, callback, asyncState)
        End Function
        
        Public Function EndGetLetter(ByVal asyncResult As System.IAsyncResult) As String
            ' Element zero of the finished response is the letter string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetLetterAsync(ByVal letterId As String)
            Me.GetLetterAsync(letterId, Nothing)
        End Sub
        
        Public Overloads Sub GetLetterAsync(ByVal letterId As String, ByVal userState As Object)
            If (Me.GetLetterOperationCompleted Is Nothing) Then
                Me.GetLetterOperationCompleted = AddressOf Me.OnGetLetterOperationCompleted
            End If
            ' The reused GetLetterOperationCompleted delegate receives the outcome for every
            ' GetLetterAsync call.
            Me.InvokeAsync("GetLetter", New Object() {letterId}, Me.GetLetterOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetLetterOperationCompleted(ByVal arg As Object)
            ' The typed event is raised only when a handler is attached.
            If (Not (Me.GetLetterCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetLetterCompleted(Me, New GetLetterCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Integer key and string reply, bound with the same action, namespaces and extension
        ''' attribute as the calls above.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetFirstDenialLetterReturned", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtension()>  _
        Public Function GetFirstDenialLetterReturned(ByVal firstDenialLetterId As Integer) As String
            ' The name passed to Invoke equals the method name, since no MessageName is set, so
            ' the default lookup finds this operation.
            Dim results() As Object = Me.Invoke("GetFirstDenialLetterReturned", New Object() {firstDenialLetterId})
            ' A nil result converts to Nothing; a fault has already been thrown by Invoke before
            ' this line.
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
