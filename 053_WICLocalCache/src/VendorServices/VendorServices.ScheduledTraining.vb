' Client proxy operations that call a remote SOAP web service over HTTP for vendor inventory
' audits, food instrument types and training schedules, each returning one string from the server.
' Each operation is offered three ways: a blocking call through Invoke, a Begin/End pair on the
' IAsyncResult model, and an event-based XxxAsync method. The XxxAsync methods send their
' completion through a private OnXxxOperationCompleted handler, which raises the matching
' XxxCompleted event. Each async operation keeps its own completion delegate, created on first use
' and then reused. The operation name passed to Invoke, BeginInvoke and InvokeAsync must equal a
' method name of this class, or its WebMethod MessageName, because the base protocol looks up that
' method's SOAP attributes by the name.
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
        ''' Finishes a call started by the matching BeginGetFoodInstrumentTypeFoodItemsSet and must
        ''' be given that call's IAsyncResult. EndInvoke waits for the response and rethrows any
        ''' SOAP fault or transport error instead of returning.
        ''' </summary>
        Public Overloads Function EndGetFoodInstrumentTypeFoodItemsSet(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke returns the deserialized out-values as an object array. These operations
            ' have no ByRef parameters, so element 0 holds the operation's return value.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' CType is an explicit cast. If the deserialized value is Nothing, the method returns
            ' Nothing, so callers should test for it before parsing the string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as the user state, so overlapping calls of this
        ''' operation can't be told apart by UserState in their completion events.
        ''' </summary>
        Public Overloads Sub GetFoodInstrumentTypeFoodItemsSetAsync(ByVal arrayFoodInstrumentTypes() As String)
            Me.GetFoodInstrumentTypeFoodItemsSetAsync(arrayFoodInstrumentTypes, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns at once. The result arrives later through
        ''' GetFoodInstrumentTypeFoodItemsSetCompleted, which is posted back on the synchronization
        ''' context that InvokeAsync captured when the call was started, such as a forms UI thread.
        ''' </summary>
        Public Overloads Sub GetFoodInstrumentTypeFoodItemsSetAsync(ByVal arrayFoodInstrumentTypes() As String, ByVal userState As Object)
            ' The completion delegate is built only on the first async call and kept in its field,
            ' so later calls reuse the same delegate instead of allocating one per request.
            If (Me.GetFoodInstrumentTypeFoodItemsSetOperationCompleted Is Nothing) Then
                Me.GetFoodInstrumentTypeFoodItemsSetOperationCompleted = AddressOf Me.OnGetFoodInstrumentTypeFoodItemsSetOperationCompleted
            End If
            ' The whole string array is the single element of the parameter array, so it is
            ' serialized as one wrapped SOAP parameter rather than spread into separate arguments.
            Me.InvokeAsync("GetFoodInstrumentTypeFoodItemsSet", New Object() {arrayFoodInstrumentTypes}, Me.GetFoodInstrumentTypeFoodItemsSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each finished async call, whether it succeeded, failed or was cancelled;
        ''' arg is the InvokeCompletedEventArgs built by the base class.
        ''' </summary>
        Private Sub OnGetFoodInstrumentTypeFoodItemsSetOperationCompleted(ByVal arg As Object)
            ' The event's implicit backing field is Nothing while no handler is attached. In that
            ' case the result, including any error, is dropped without notice.
            If (Not (Me.GetFoodInstrumentTypeFoodItemsSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied into the operation's own
                ' event args, so a handler should check Error and Cancelled before it uses the
                ' result.
                RaiseEvent GetFoodInstrumentTypeFoodItemsSetCompleted(Me, New GetFoodInstrumentTypeFoodItemsSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Document/literal wrapped binding: the request is one element named after the operation
        ''' in the given namespace, and the first string is sent as the SOAPAction header. The
        ''' custom CompressionSoapExtensionAttribute is attached to this call as well. Changing any
        ''' of these strings breaks the match with the server's contract.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorsWithInvAudits", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetVendorsWithInvAudits() As String
            ' New Object(-1) {} has upper bound -1 and therefore zero elements; this is how an
            ' operation with no parameters is invoked. For comparison, New Object(1) {} would hold
            ' two.
            Dim results() As Object = Me.Invoke("GetVendorsWithInvAudits", New Object(-1) {})
            ' Blocks the calling thread until the HTTP response has been read. A server fault
            ' comes out as an exception from Invoke, not as a returned string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking. The callback runs when the request finishes,
        ''' asyncState is available from the returned IAsyncResult, and that IAsyncResult must later
        ''' be passed to EndGetVendorsWithInvAudits.
        ''' </summary>
        Public Function BeginGetVendorsWithInvAudits(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetVendorsWithInvAudits", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pairs only with BeginGetVendorsWithInvAudits and unpacks element 0 the same way as the
        ''' blocking call.
        ''' </summary>
        Public Function EndGetVendorsWithInvAudits(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Parameterless overload that forwards with a Nothing user state.
        ''' </summary>
        Public Overloads Sub GetVendorsWithInvAuditsAsync()
            Me.GetVendorsWithInvAuditsAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses the same lazy-delegate step as the other async starters, but with this operation's
        ''' own delegate and handler, so completions of different operations never cross.
        ''' </summary>
        Public Overloads Sub GetVendorsWithInvAuditsAsync(ByVal userState As Object)
            If (Me.GetVendorsWithInvAuditsOperationCompleted Is Nothing) Then
                Me.GetVendorsWithInvAuditsOperationCompleted = AddressOf Me.OnGetVendorsWithInvAuditsOperationCompleted
            End If
            ' Sends the empty argument array, and the completion is routed to
            ' OnGetVendorsWithInvAuditsOperationCompleted.
            Me.InvokeAsync("GetVendorsWithInvAudits", New Object(-1) {}, Me.GetVendorsWithInvAuditsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVendorsWithInvAuditsOperationCompleted(ByVal arg As Object)
            ' Only handlers subscribed before the call finishes receive this result; subscribing
            ' afterwards misses it.
            If (Not (Me.GetVendorsWithInvAuditsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVendorsWithInvAuditsCompleted(Me, New GetVendorsWithInvAuditsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same binding as GetVendorsWithInvAudits, plus one string parameter sent as a child
        ''' element named VendorID, a name taken from the parameter.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorInvAuditDates", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetVendorInvAuditDates(ByVal VendorID As String) As String
            ' The values in the array must keep the order of the method's parameters, because the
            ' base class pairs them by position with the parameters described for this method.
            Dim results() As Object = Me.Invoke("GetVendorInvAuditDates", New Object() {VendorID})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Non-blocking form that takes the same VendorID. Its IAsyncResult must be ended with
        ''' EndGetVendorInvAuditDates, the End method of this operation.
        ''' </summary>
        Public Function BeginGetVendorInvAuditDates(ByVal VendorID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetVendorInvAuditDates", New Object() {VendorID}, callback, asyncState)
        End Function
        
        Public Function EndGetVendorInvAuditDates(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing user state.
        ''' </summary>
        Public Overloads Sub GetVendorInvAuditDatesAsync(ByVal VendorID As String)
            Me.GetVendorInvAuditDatesAsync(VendorID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion reaches OnGetVendorInvAuditDatesOperationCompleted, which raises
        ''' GetVendorInvAuditDatesCompleted only when a handler is attached.
        ''' </summary>
        Public Overloads Sub GetVendorInvAuditDatesAsync(ByVal VendorID As String, ByVal userState As Object)
            If (Me.GetVendorInvAuditDatesOperationCompleted Is Nothing) Then
                Me.GetVendorInvAuditDatesOperationCompleted = AddressOf Me.OnGetVendorInvAuditDatesOperationCompleted
            End If
            Me.InvokeAsync("GetVendorInvAuditDates", New Object() {VendorID}, Me.GetVendorInvAuditDatesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVendorInvAuditDatesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVendorInvAuditDatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVendorInvAuditDatesCompleted(Me, New GetVendorInvAuditDatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same wrapped literal binding and compression attribute as GetVendorInvAuditDates. Only
        ''' the SOAPAction and the element name differ, and they must match the server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorInvAudits", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetVendorInvAudits(ByVal VendorID As String) As String
            ' Sends VendorID as the only wrapped parameter and waits for the string reply.
            Dim results() As Object = Me.Invoke("GetVendorInvAudits", New Object() {VendorID})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Start of the IAsyncResult pattern for this operation; it must be finished with
        ''' EndGetVendorInvAudits.
        ''' </summary>
        Public Function BeginGetVendorInvAudits(ByVal VendorID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetVendorInvAudits", New Object() {VendorID}, callback, asyncState)
        End Function
        
        Public Function EndGetVendorInvAudits(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetVendorInvAuditsAsync(ByVal VendorID As String)
            Me.GetVendorInvAuditsAsync(VendorID, Nothing)
        End Sub
        
        ''' <summary>
        ''' The per-operation delegate is created once, so repeated calls reuse the same handler.
        ''' </summary>
        Public Overloads Sub GetVendorInvAuditsAsync(ByVal VendorID As String, ByVal userState As Object)
            If (Me.GetVendorInvAuditsOperationCompleted Is Nothing) Then
                Me.GetVendorInvAuditsOperationCompleted = AddressOf Me.OnGetVendorInvAuditsOperationCompleted
            End If
            Me.InvokeAsync("GetVendorInvAudits", New Object() {VendorID}, Me.GetVendorInvAuditsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the base class completion data into GetVendorInvAuditsCompletedEventArgs for
        ''' subscribers.
        ''' </summary>
        Private Sub OnGetVendorInvAuditsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVendorInvAuditsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVendorInvAuditsCompleted(Me, New GetVendorInvAuditsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The order of the attributes has no effect; this is the same wrapped literal binding as
        ''' the vendor audit calls.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveFoodInstrumentType", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveFoodInstrumentType(ByVal foodInstrumentType As String) As String
            ' foodInstrumentType is sent as plain string content, so the serializer escapes any
            ' markup in it, for example "<" becomes "&lt;" on the wire.
            Dim results() As Object = Me.Invoke("SaveFoodInstrumentType", New Object() {foodInstrumentType})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Non-blocking start; the caller must pair it with EndSaveFoodInstrumentType to get the
        ''' reply or the exception.
        ''' </summary>
        Public Function BeginSaveFoodInstrumentType(ByVal foodInstrumentType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveFoodInstrumentType", New Object() {foodInstrumentType}, callback, asyncState)
        End Function
        
        Public Function EndSaveFoodInstrumentType(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveFoodInstrumentTypeAsync(ByVal foodInstrumentType As String)
            Me.SaveFoodInstrumentTypeAsync(foodInstrumentType, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy-delegate step; completion is raised as SaveFoodInstrumentTypeCompleted.
        ''' </summary>
        Public Overloads Sub SaveFoodInstrumentTypeAsync(ByVal foodInstrumentType As String, ByVal userState As Object)
            If (Me.SaveFoodInstrumentTypeOperationCompleted Is Nothing) Then
                Me.SaveFoodInstrumentTypeOperationCompleted = AddressOf Me.OnSaveFoodInstrumentTypeOperationCompleted
            End If
            Me.InvokeAsync("SaveFoodInstrumentType", New Object() {foodInstrumentType}, Me.SaveFoodInstrumentTypeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' If nothing is subscribed, the reply of the save call, including any error, is not
        ''' surfaced anywhere.
        ''' </summary>
        Private Sub OnSaveFoodInstrumentTypeOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveFoodInstrumentTypeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveFoodInstrumentTypeCompleted(Me, New SaveFoodInstrumentTypeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Here the wire names differ from the .NET name. The server receives a
        ''' SaveScheduleGroupTraining request element and answers with
        ''' SaveScheduleGroupTrainingResponse, and the return value is read from the
        ''' SaveScheduleGroupTrainingResult element set on the return type. Invoke still locates
        ''' this metadata by the method name SaveScheduledTraining.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveScheduleGroupTraining", RequestElementName:="SaveScheduleGroupTraining", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseElementName:="SaveScheduleGroupTrainingResponse", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveScheduledTraining(ByVal vendorTrainingListItemsXml As String, ByVal trainingScheduledXml As String, ByVal specialTrainingXml As String, ByVal isLetterSent As Boolean) As <System.Xml.Serialization.XmlElementAttribute("SaveScheduleGroupTrainingResult")> String
            ' Four values in declaration order: three strings carrying XML, sent as escaped text
            ' rather than embedded markup, and a Boolean that is boxed and serialized as
            ' xs:boolean ("true" or "false").
            Dim results() As Object = Me.Invoke("SaveScheduledTraining", New Object() {vendorTrainingListItemsXml, trainingScheduledXml, specialTrainingXml, isLetterSent})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The argument array has the same four values and order as the blocking call; only the
        ''' callback and state are added.
        ''' </summary>
        Public Function BeginSaveScheduledTraining(ByVal vendorTrainingListItemsXml As String, ByVal trainingScheduledXml As String, ByVal specialTrainingXml As String, ByVal isLetterSent As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveScheduledTraining", New Object() {vendorTrainingListItemsXml, trainingScheduledXml, specialTrainingXml, isLetterSent}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Ends a call begun by BeginSaveScheduledTraining; a call begun by the 1-suffixed overload
        ''' must use EndSaveScheduledTraining1 instead.
        ''' </summary>
        Public Function EndSaveScheduledTraining(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards all four values with a Nothing user state.
        ''' </summary>
        Public Overloads Sub SaveScheduledTrainingAsync(ByVal vendorTrainingListItemsXml As String, ByVal trainingScheduledXml As String, ByVal specialTrainingXml As String, ByVal isLetterSent As Boolean)
            Me.SaveScheduledTrainingAsync(vendorTrainingListItemsXml, trainingScheduledXml, specialTrainingXml, isLetterSent, Nothing)
        End Sub
        
        ''' <summary>
        ''' The completion delegate is stored on first use; every later call of this operation
        ''' shares it.
        ''' </summary>
        Public Overloads Sub SaveScheduledTrainingAsync(ByVal vendorTrainingListItemsXml As String, ByVal trainingScheduledXml As String, ByVal specialTrainingXml As String, ByVal isLetterSent As Boolean, ByVal userState As Object)
            If (Me.SaveScheduledTrainingOperationCompleted Is Nothing) Then
                Me.SaveScheduledTrainingOperationCompleted = AddressOf Me.OnSaveScheduledTrainingOperationCompleted
            End If
            ' The name "SaveScheduledTraining" selects the first overload's metadata, since the
            ' second overload is registered under its MessageName.
            Me.InvokeAsync("SaveScheduledTraining", New Object() {vendorTrainingListItemsXml, trainingScheduledXml, specialTrainingXml, isLetterSent}, Me.SaveScheduledTrainingOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveScheduledTrainingOperationCompleted(ByVal arg As Object)
            ' Raises SaveScheduledTrainingCompleted only when a handler exists; otherwise the
            ' outcome is discarded.
            If (Not (Me.SaveScheduledTrainingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveScheduledTrainingCompleted(Me, New SaveScheduledTrainingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Second SaveScheduledTraining overload. Overloads can't share a SOAP message name, so
        ''' MessageName SaveScheduledTraining1 sets it apart, and Invoke and the async members use
        ''' that name. On the wire it is the SaveTrainingSchedue request, with
        ''' SaveTrainingSchedueResponse and result element SaveTrainingSchedueResult; these
        ''' spellings must match the server exactly.
        ''' </summary>
        <System.Web.Services.WebMethodAttribute(MessageName:="SaveScheduledTraining1"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveTrainingSchedue", RequestElementName:="SaveTrainingSchedue", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseElementName:="SaveTrainingSchedueResponse", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveScheduledTraining(ByVal vendorTrainingListItemsXml As String, ByVal trainingDate As Date, ByVal EventDate As Date, ByVal trainingType As String, ByVal trainingDescription As String, ByVal eventType As Integer, ByVal specialTrainingType As String, ByVal specialTrainingDescription As String, ByVal isLetterSent As Boolean) As <System.Xml.Serialization.XmlElementAttribute("SaveTrainingSchedueResult")> String
            ' Nine values in declaration order. The two Date values are serialized as xs:dateTime,
            ' eventType as xs:int and isLetterSent as xs:boolean; the strings are sent as text.
            Dim results() As Object = Me.Invoke("SaveScheduledTraining1", New Object() {vendorTrainingListItemsXml, trainingDate, EventDate, trainingType, trainingDescription, eventType, specialTrainingType, specialTrainingDescription, isLetterSent})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The Begin, End and Async members carry the 1 suffix so that each one is tied to the
        ''' SaveScheduledTraining1 message name rather than to the first overload.
        ''' </summary>
        Public Function BeginSaveScheduledTraining1(ByVal vendorTrainingListItemsXml As String, ByVal trainingDate As Date, ByVal EventDate As Date, ByVal trainingType As String, ByVal trainingDescription As String, ByVal eventType As Integer, ByVal specialTrainingType As String, ByVal specialTrainingDescription As String, ByVal isLetterSent As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveScheduledTraining1", New Object() {vendorTrainingListItemsXml, trainingDate, EventDate, trainingType, trainingDescription, eventType, specialTrainingType, specialTrainingDescription, isLetterSent}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pairs only with BeginSaveScheduledTraining1 and returns element 0 of the reply.
        ''' </summary>
        Public Function EndSaveScheduledTraining1(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards all nine values with a Nothing user state.
        ''' </summary>
        Public Overloads Sub SaveScheduledTraining1Async(ByVal vendorTrainingListItemsXml As String, ByVal trainingDate As Date, ByVal EventDate As Date, ByVal trainingType As String, ByVal trainingDescription As String, ByVal eventType As Integer, ByVal specialTrainingType As String, ByVal specialTrainingDescription As String, ByVal isLetterSent As Boolean)
            Me.SaveScheduledTraining1Async(vendorTrainingListItemsXml, trainingDate, EventDate, trainingType, trainingDescription, eventType, specialTrainingType, specialTrainingDescription, isLetterSent, Nothing)
        End Sub
        
        ''' <summary>
        ''' Has its own delegate and handler, so completions of the two SaveScheduledTraining
        ''' overloads are never mixed.
        ''' </summary>
        Public Overloads Sub SaveScheduledTraining1Async(ByVal vendorTrainingListItemsXml As String, ByVal trainingDate As Date, ByVal EventDate As Date, ByVal trainingType As String, ByVal trainingDescription As String, ByVal eventType As Integer, ByVal specialTrainingType As String, ByVal specialTrainingDescription As String, ByVal isLetterSent As Boolean, ByVal userState As Object)
            If (Me.SaveScheduledTraining1OperationCompleted Is Nothing) Then
                Me.SaveScheduledTraining1OperationCompleted = AddressOf Me.OnSaveScheduledTraining1OperationCompleted
            End If
            ' The message name, not the method name, is passed here; passing
            ' "SaveScheduledTraining" would send the four-parameter request instead.
            Me.InvokeAsync("SaveScheduledTraining1", New Object() {vendorTrainingListItemsXml, trainingDate, EventDate, trainingType, trainingDescription, eventType, specialTrainingType, specialTrainingDescription, isLetterSent}, Me.SaveScheduledTraining1OperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveScheduledTraining1OperationCompleted(ByVal arg As Object)
            ' Completion surfaces as SaveScheduledTraining1Completed, and only when a handler is
            ' attached.
            If (Not (Me.SaveScheduledTraining1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveScheduledTraining1Completed(Me, New SaveScheduledTraining1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' trainingDate is a String here, unlike the Date parameters of SaveScheduledTraining1. The
        ''' caller chooses the date text format, and it is sent exactly as given.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetTrainingScheduledListItems", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetTrainingScheduledListItems(ByVal trainingType As String, ByVal trainingDate As String) As String
            ' Two values in order: trainingType, then trainingDate.
            Dim results() As Object = Me.Invoke("GetTrainingScheduledListItems", New Object() {trainingType, trainingDate})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Non-blocking form with the same two values, ended by EndGetTrainingScheduledListItems.
        ''' </summary>
        Public Function BeginGetTrainingScheduledListItems(ByVal trainingType As String, ByVal trainingDate As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTrainingScheduledListItems", New Object() {trainingType, trainingDate}, callback, asyncState)
        End Function
        
        Public Function EndGetTrainingScheduledListItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards both values with a Nothing user state.
        ''' </summary>
        Public Overloads Sub GetTrainingScheduledListItemsAsync(ByVal trainingType As String, ByVal trainingDate As String)
            Me.GetTrainingScheduledListItemsAsync(trainingType, trainingDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion is routed through OnGetTrainingScheduledListItemsOperationCompleted to
        ''' GetTrainingScheduledListItemsCompleted.
        ''' </summary>
        Public Overloads Sub GetTrainingScheduledListItemsAsync(ByVal trainingType As String, ByVal trainingDate As String, ByVal userState As Object)
            If (Me.GetTrainingScheduledListItemsOperationCompleted Is Nothing) Then
                Me.GetTrainingScheduledListItemsOperationCompleted = AddressOf Me.OnGetTrainingScheduledListItemsOperationCompleted
            End If
            Me.InvokeAsync("GetTrainingScheduledListItems", New Object() {trainingType, trainingDate}, Me.GetTrainingScheduledListItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTrainingScheduledListItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTrainingScheduledListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTrainingScheduledListItemsCompleted(Me, New GetTrainingScheduledListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same wrapped literal binding and compression attribute; the single parameter element is
        ''' named selectedVendorIds.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetTrainingScheduled", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetTrainingScheduled(ByVal selectedVendorIds As String) As String
            ' selectedVendorIds is one string, so a set of vendor IDs has to be packed into it by
            ' the caller in the form the server reads.
            Dim results() As Object = Me.Invoke("GetTrainingScheduled", New Object() {selectedVendorIds})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Start of the IAsyncResult pattern; pair it with EndGetTrainingScheduled.
        ''' </summary>
        Public Function BeginGetTrainingScheduled(ByVal selectedVendorIds As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTrainingScheduled", New Object() {selectedVendorIds}, callback, asyncState)
        End Function
        
        Public Function EndGetTrainingScheduled(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetTrainingScheduledAsync(ByVal selectedVendorIds As String)
            Me.GetTrainingScheduledAsync(selectedVendorIds, Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses the shared per-operation delegate; the result arrives as
        ''' GetTrainingScheduledCompleted.
        ''' </summary>
        Public Overloads Sub GetTrainingScheduledAsync(ByVal selectedVendorIds As String, ByVal userState As Object)
            If (Me.GetTrainingScheduledOperationCompleted Is Nothing) Then
                Me.GetTrainingScheduledOperationCompleted = AddressOf Me.OnGetTrainingScheduledOperationCompleted
            End If
            Me.InvokeAsync("GetTrainingScheduled", New Object() {selectedVendorIds}, Me.GetTrainingScheduledOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTrainingScheduledOperationCompleted(ByVal arg As Object)
            ' No subscriber means the reply is dropped.
            If (Not (Me.GetTrainingScheduledCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTrainingScheduledCompleted(Me, New GetTrainingScheduledCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same binding; this operation adds an integer eventID element after selectedVendorIds.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetTrainingScheduledByEventID", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetTrainingScheduledByEventID(ByVal selectedVendorIds As String, ByVal eventID As Integer) As String
            ' eventID is boxed into the array and serialized as xs:int. For example, IDs "x" with
            ' event 42 give the array {"x", 42}, sent in that order.
            Dim results() As Object = Me.Invoke("GetTrainingScheduledByEventID", New Object() {selectedVendorIds, eventID})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Non-blocking form with the same two values; end it with
        ''' EndGetTrainingScheduledByEventID.
        ''' </summary>
        Public Function BeginGetTrainingScheduledByEventID(ByVal selectedVendorIds As String, ByVal eventID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTrainingScheduledByEventID", New Object() {selectedVendorIds, eventID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any fault from the call and otherwise returns element 0 as a string.
        ''' </summary>
        Public Function EndGetTrainingScheduledByEventID(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetTrainingScheduledByEventIDAsync(ByVal selectedVendorIds As String, ByVal eventID As Integer)
            Me.GetTrainingScheduledByEventIDAsync(selectedVendorIds, eventID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the completion delegate on first use, then sends both values with the caller's
        ''' user state.
        ''' </summary>
        Public Overloads Sub GetTrainingScheduledByEventIDAsync(ByVal selectedVendorIds As String, ByVal eventID As Integer, ByVal userState As Object)
            If (Me.GetTrainingScheduledByEventIDOperationCompleted Is Nothing) Then
                Me.GetTrainingScheduledByEventIDOperationCompleted = AddressOf Me.OnGetTrainingScheduledByEventIDOperationCompleted
            End If
            Me.InvokeAsync("GetTrainingScheduledByEventID", New Object() {selectedVendorIds, eventID}, Me.GetTrainingScheduledByEventIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTrainingScheduledByEventIDOperationCompleted(ByVal arg As Object)
            ' Raises GetTrainingScheduledByEventIDCompleted only when a handler is attached;
            ' otherwise the result is discarded.
            If (Not (Me.GetTrainingScheduledByEventIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTrainingScheduledByEventIDCompleted(Me, New GetTrainingScheduledByEventIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
