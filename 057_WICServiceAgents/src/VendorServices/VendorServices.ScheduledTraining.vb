' Exposes the operations of a SOAP vendor service to callers through a client proxy, offering each
' operation in up to four forms: a blocking method that calls Invoke, a Begin and End pair over
' BeginInvoke and EndInvoke, Async overloads over InvokeAsync, and a private handler that turns a
' completion into a public event. The SOAP attributes sit on the blocking method alone. The other
' forms pass the same operation name as a string, and the framework finds that method by the name
' and applies its action, namespaces and element names. Each Async overload caches its callback in
' a delegate field kept per operation on the instance, so one handler serves all calls of that
' operation. Every blocking and End method here returns a single string, read from the first entry
' of the results array.
Option Strict Off
Option Explicit On


Namespace VendorServices
    
    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' This operation takes no service arguments. A non-Nothing userState tells concurrent
        ''' calls apart and is the key CancelAsync uses. Passing a userState that a call still in
        ''' progress already holds makes InvokeAsync throw.
        ''' </summary>
        Public Overloads Sub GetVendorsWithInvAuditsAsync(ByVal userState As Object)
            ' The delegate is created only once, and every later call reuses the same callback.
            If (Me.GetVendorsWithInvAuditsOperationCompleted Is Nothing) Then
                Me.GetVendorsWithInvAuditsOperationCompleted = AddressOf Me.OnGetVendorsWithInvAuditsOperationCompleted
            End If
            ' New Object(-1) {} is a zero-length array, so the request element is sent with no
            ' children.
            Me.InvokeAsync("GetVendorsWithInvAudits", New Object(-1) {}, Me.GetVendorsWithInvAuditsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs on the captured context when InvokeAsync completes, whether the call succeeded,
        ''' failed or was cancelled.
        ''' </summary>
        Private Sub OnGetVendorsWithInvAuditsOperationCompleted(ByVal arg As Object)
            ' GetVendorsWithInvAuditsCompletedEvent is the field VB uses to back the event. It is
            ' Nothing when no handler is attached, and the outcome is then dropped without
            ' building event args.
            If (Not (Me.GetVendorsWithInvAuditsCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands its callback an InvokeCompletedEventArgs typed as Object, and
                ' this cast recovers it; the Results array, Error, Cancelled flag and the caller's
                ' userState all come from it.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed along with the results, so a handler should check
                ' them before reading the result.
                RaiseEvent GetVendorsWithInvAuditsCompleted(Me, New GetVendorsWithInvAuditsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SOAP action URI and both namespaces must match the service contract exactly. The
        ''' server routes on the action, and the serializer only accepts response elements in this
        ''' namespace.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorInvAuditDates", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetVendorInvAuditDates(ByVal VendorID As String) As String
            ' Invoke blocks until the response arrives. A SOAP fault surfaces here as a
            ' SoapException and a transport failure as a WebException.
            Dim results() As Object = Me.Invoke("GetVendorInvAuditDates", New Object() {VendorID})
            ' With wrapped parameters, the return value is the first entry of results. A missing
            ' or nil result element comes back as Nothing, and CType then yields Nothing rather
            ' than an empty string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Pair each Begin call with exactly one End call on the IAsyncResult it returns. The
        ''' callback may be Nothing if the caller waits on that result instead.
        ''' </summary>
        Public Function BeginGetVendorInvAuditDates(ByVal VendorID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BeginInvoke returns at once and sends the request in the background. Because it
            ' names GetVendorInvAuditDates, the request uses the same action, namespaces and
            ' compression attribute as the blocking call.
            Return Me.BeginInvoke("GetVendorInvAuditDates", New Object() {VendorID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' If the request is still running, EndInvoke blocks until it finishes, so calling this
        ''' right after Begin behaves like the blocking method.
        ''' </summary>
        Public Function EndGetVendorInvAuditDates(ByVal asyncResult As System.IAsyncResult) As String
            ' Faults and transport errors from the request are rethrown here, not in the callback.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Reads the result the same way as the blocking form, so both forms return the same
            ' value for the same response.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so this call cannot be singled out by CancelAsync.
        ''' </summary>
        Public Overloads Sub GetVendorInvAuditDatesAsync(ByVal VendorID As String)
            ' Delegates to the two-argument overload, so the callback setup and the request are
            ' shared and cannot drift apart.
            Me.GetVendorInvAuditDatesAsync(VendorID, Nothing)
        End Sub
        
        Public Overloads Sub GetVendorInvAuditDatesAsync(ByVal VendorID As String, ByVal userState As Object)
            If (Me.GetVendorInvAuditDatesOperationCompleted Is Nothing) Then
                ' The delegate is bound to this instance, so completion events are raised on the
                ' proxy that started the call.
                Me.GetVendorInvAuditDatesOperationCompleted = AddressOf Me.OnGetVendorInvAuditDatesOperationCompleted
            End If
            ' The argument array must follow the parameter order of the synchronous method. That
            ' method carries the SOAP attributes that map each position to an element name, so
            ' swapping two strings here sends each value under the other's name without any error.
            Me.InvokeAsync("GetVendorInvAuditDates", New Object() {VendorID}, Me.GetVendorInvAuditDatesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Follows the same pattern as the GetVendorsWithInvAudits handler. If no subscriber is
        ''' attached when the call ends, this result is lost, and attaching a handler later does not
        ''' replay it.
        ''' </summary>
        Private Sub OnGetVendorInvAuditDatesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVendorInvAuditDatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event args receive the whole Results array; for this wrapped operation it
                ' holds one entry, the returned string.
                RaiseEvent GetVendorInvAuditDatesCompleted(Me, New GetVendorInvAuditDatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' With wrapped style and no element names given, the request element takes the method name
        ''' and VendorID becomes its child. For example, VendorID "17" sends GetVendorInvAudits
        ''' containing VendorID with text 17, and the reply is read from GetVendorInvAuditsResult
        ''' inside GetVendorInvAuditsResponse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorInvAudits", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetVendorInvAudits(ByVal VendorID As String) As String
            ' Has the same call shape as GetVendorInvAuditDates, and only the operation string
            ' differs, so the compiler does not catch a mistyped name here.
            Dim results() As Object = Me.Invoke("GetVendorInvAudits", New Object() {VendorID})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetVendorInvAudits(ByVal VendorID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the request in the background under the attributes of GetVendorInvAudits;
            ' asyncState is returned unchanged on the IAsyncResult for the callback to read.
            Return Me.BeginInvoke("GetVendorInvAudits", New Object() {VendorID}, callback, asyncState)
        End Function
        
        Public Function EndGetVendorInvAudits(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' A call started this way reports through GetVendorInvAuditsCompleted like any other, with
        ''' UserState Nothing in the event args.
        ''' </summary>
        Public Overloads Sub GetVendorInvAuditsAsync(ByVal VendorID As String)
            Me.GetVendorInvAuditsAsync(VendorID, Nothing)
        End Sub
        
        Public Overloads Sub GetVendorInvAuditsAsync(ByVal VendorID As String, ByVal userState As Object)
            If (Me.GetVendorInvAuditsOperationCompleted Is Nothing) Then
                Me.GetVendorInvAuditsOperationCompleted = AddressOf Me.OnGetVendorInvAuditsOperationCompleted
            End If
            Me.InvokeAsync("GetVendorInvAudits", New Object() {VendorID}, Me.GetVendorInvAuditsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVendorInvAuditsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVendorInvAuditsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVendorInvAuditsCompleted(Me, New GetVendorInvAuditsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' XML names are case sensitive, so the child element is foodInstrumentType spelled exactly
        ''' as the parameter; renaming this parameter changes the element name the service sees.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveFoodInstrumentType", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveFoodInstrumentType(ByVal foodInstrumentType As String) As String
            ' The whole value travels as one string, so any structure inside it is escaped and
            ' sent as text.
            Dim results() As Object = Me.Invoke("SaveFoodInstrumentType", New Object() {foodInstrumentType})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveFoodInstrumentType(ByVal foodInstrumentType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveFoodInstrumentType", New Object() {foodInstrumentType}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' results(0) is read only after EndInvoke has returned without throwing, so a failed
        ''' request never yields a partial result here.
        ''' </summary>
        Public Function EndSaveFoodInstrumentType(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveFoodInstrumentTypeAsync(ByVal foodInstrumentType As String)
            ' Passes Nothing as userState, so the completion arrives with UserState Nothing.
            Me.SaveFoodInstrumentTypeAsync(foodInstrumentType, Nothing)
        End Sub
        
        Public Overloads Sub SaveFoodInstrumentTypeAsync(ByVal foodInstrumentType As String, ByVal userState As Object)
            If (Me.SaveFoodInstrumentTypeOperationCompleted Is Nothing) Then
                Me.SaveFoodInstrumentTypeOperationCompleted = AddressOf Me.OnSaveFoodInstrumentTypeOperationCompleted
            End If
            Me.InvokeAsync("SaveFoodInstrumentType", New Object() {foodInstrumentType}, Me.SaveFoodInstrumentTypeOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveFoodInstrumentTypeOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveFoodInstrumentTypeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Each operation builds its own EventArgs type, so a subscriber to this event
                ' receives only SaveFoodInstrumentType results.
                RaiseEvent SaveFoodInstrumentTypeCompleted(Me, New SaveFoodInstrumentTypeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The wire names differ from the VB name. The request goes out as
        ''' SaveScheduleGroupTraining, and the result is read from SaveScheduleGroupTrainingResult.
        ''' The VB method can be renamed only if these element names and the action URI stay as they
        ''' are.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveScheduleGroupTraining", RequestElementName:="SaveScheduleGroupTraining", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseElementName:="SaveScheduleGroupTrainingResponse", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveScheduledTraining(ByVal vendorTrainingListItemsXml As String, ByVal trainingScheduledXml As String, ByVal specialTrainingXml As String, ByVal isLetterSent As Boolean) As <System.Xml.Serialization.XmlElementAttribute("SaveScheduleGroupTrainingResult")> String
            ' Invoke is given the VB method name, not the wire name. The framework looks the
            ' method up by this string to read its attributes.
            Dim results() As Object = Me.Invoke("SaveScheduledTraining", New Object() {vendorTrainingListItemsXml, trainingScheduledXml, specialTrainingXml, isLetterSent})
            ' The result is taken from SaveScheduleGroupTrainingResult, as named on the return
            ' type; a reply that uses the default name SaveScheduledTrainingResult would not fill
            ' this entry.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The three Xml parameters are plain strings. XmlSerializer escapes their markup as text
        ''' inside each element, so the service receives them as strings to parse itself, not as
        ''' child elements.
        ''' </summary>
        Public Function BeginSaveScheduledTraining(ByVal vendorTrainingListItemsXml As String, ByVal trainingScheduledXml As String, ByVal specialTrainingXml As String, ByVal isLetterSent As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveScheduledTraining", New Object() {vendorTrainingListItemsXml, trainingScheduledXml, specialTrainingXml, isLetterSent}, callback, asyncState)
        End Function
        
        Public Function EndSaveScheduledTraining(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the same element as the blocking SaveScheduledTraining, read after the
            ' background request has completed.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveScheduledTrainingAsync(ByVal vendorTrainingListItemsXml As String, ByVal trainingScheduledXml As String, ByVal specialTrainingXml As String, ByVal isLetterSent As Boolean)
            ' Passes Nothing as userState, so completions of calls made this way cannot be told
            ' apart by UserState.
            Me.SaveScheduledTrainingAsync(vendorTrainingListItemsXml, trainingScheduledXml, specialTrainingXml, isLetterSent, Nothing)
        End Sub
        
        ''' <summary>
        ''' The name SaveScheduledTraining selects the four-argument overload's attributes, so the
        ''' array keeps its order: three XML strings, then the flag.
        ''' </summary>
        Public Overloads Sub SaveScheduledTrainingAsync(ByVal vendorTrainingListItemsXml As String, ByVal trainingScheduledXml As String, ByVal specialTrainingXml As String, ByVal isLetterSent As Boolean, ByVal userState As Object)
            If (Me.SaveScheduledTrainingOperationCompleted Is Nothing) Then
                Me.SaveScheduledTrainingOperationCompleted = AddressOf Me.OnSaveScheduledTrainingOperationCompleted
            End If
            ' isLetterSent goes out as an xs:boolean with the text true or false, and it is always
            ' sent because a Boolean cannot be Nothing.
            Me.InvokeAsync("SaveScheduledTraining", New Object() {vendorTrainingListItemsXml, trainingScheduledXml, specialTrainingXml, isLetterSent}, Me.SaveScheduledTrainingOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveScheduledTrainingOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveScheduledTrainingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises SaveScheduledTrainingCompleted only for the four-argument operation; the
                ' nine-argument overload has its own handler and event.
                RaiseEvent SaveScheduledTrainingCompleted(Me, New SaveScheduledTrainingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This overload shares the VB name SaveScheduledTraining with the one above. MessageName
        ''' gives it the distinct name SaveScheduledTraining1, which Invoke, Begin, End and the
        ''' Async methods all use. Its request and result elements are SaveTrainingSchedue and
        ''' SaveTrainingSchedueResult, and these must match the service exactly.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveTrainingSchedue", RequestElementName:="SaveTrainingSchedue", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseElementName:="SaveTrainingSchedueResponse", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute(),  _
         System.Web.Services.WebMethodAttribute(MessageName:="SaveScheduledTraining1")>  _
        Public Function SaveScheduledTraining(ByVal vendorTrainingListItemsXml As String, ByVal trainingDate As Date, ByVal EventDate As Date, ByVal trainingType As String, ByVal trainingDescription As String, ByVal eventType As Integer, ByVal specialTrainingType As String, ByVal specialTrainingDescription As String, ByVal isLetterSent As Boolean) As <System.Xml.Serialization.XmlElementAttribute("SaveTrainingSchedueResult")> String
            ' The string must equal the MessageName above, because the bare name would select the
            ' other overload and send a different request. The Date values are serialized as
            ' xs:dateTime, so the time part of trainingDate and EventDate goes to the server along
            ' with the date.
            Dim results() As Object = Me.Invoke("SaveScheduledTraining1", New Object() {vendorTrainingListItemsXml, trainingDate, EventDate, trainingType, trainingDescription, eventType, specialTrainingType, specialTrainingDescription, isLetterSent})
            ' Reads SaveTrainingSchedueResult, as named on the return type; a reply with any other
            ' element name does not fill this entry.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The Begin, End and Async names follow the MessageName, so a caller reaches the
        ''' nine-argument operation through names ending in 1, even though its blocking form is
        ''' called SaveScheduledTraining.
        ''' </summary>
        Public Function BeginSaveScheduledTraining1(ByVal vendorTrainingListItemsXml As String, ByVal trainingDate As Date, ByVal EventDate As Date, ByVal trainingType As String, ByVal trainingDescription As String, ByVal eventType As Integer, ByVal specialTrainingType As String, ByVal specialTrainingDescription As String, ByVal isLetterSent As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' trainingDate and EventDate are both Date, so swapping them still compiles and sends
            ' each value under the other's element name.
            Return Me.BeginInvoke("SaveScheduledTraining1", New Object() {vendorTrainingListItemsXml, trainingDate, EventDate, trainingType, trainingDescription, eventType, specialTrainingType, specialTrainingDescription, isLetterSent}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Accepts only an IAsyncResult returned by BeginSaveScheduledTraining1.
        ''' </summary>
        Public Function EndSaveScheduledTraining1(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveScheduledTraining1Async(ByVal vendorTrainingListItemsXml As String, ByVal trainingDate As Date, ByVal EventDate As Date, ByVal trainingType As String, ByVal trainingDescription As String, ByVal eventType As Integer, ByVal specialTrainingType As String, ByVal specialTrainingDescription As String, ByVal isLetterSent As Boolean)
            ' Passes Nothing as userState, so the completion arrives on
            ' SaveScheduledTraining1Completed with UserState Nothing.
            Me.SaveScheduledTraining1Async(vendorTrainingListItemsXml, trainingDate, EventDate, trainingType, trainingDescription, eventType, specialTrainingType, specialTrainingDescription, isLetterSent, Nothing)
        End Sub
        
        ''' <summary>
        ''' The nine values keep the parameter order of the MessageName overload. Five of them are
        ''' strings and two are Dates, so those are the positions where a swap goes unnoticed.
        ''' </summary>
        Public Overloads Sub SaveScheduledTraining1Async(ByVal vendorTrainingListItemsXml As String, ByVal trainingDate As Date, ByVal EventDate As Date, ByVal trainingType As String, ByVal trainingDescription As String, ByVal eventType As Integer, ByVal specialTrainingType As String, ByVal specialTrainingDescription As String, ByVal isLetterSent As Boolean, ByVal userState As Object)
            If (Me.SaveScheduledTraining1OperationCompleted Is Nothing) Then
                Me.SaveScheduledTraining1OperationCompleted = AddressOf Me.OnSaveScheduledTraining1OperationCompleted
            End If
            ' Uses its own cached callback, so completions of the two overloads never reach each
            ' other's event.
            Me.InvokeAsync("SaveScheduledTraining1", New Object() {vendorTrainingListItemsXml, trainingDate, EventDate, trainingType, trainingDescription, eventType, specialTrainingType, specialTrainingDescription, isLetterSent}, Me.SaveScheduledTraining1OperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveScheduledTraining1OperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveScheduledTraining1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds SaveScheduledTraining1CompletedEventArgs, so subscribers to the first
                ' overload's event never see this result.
                RaiseEvent SaveScheduledTraining1Completed(Me, New SaveScheduledTraining1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' trainingDate here is a String, unlike the Date in SaveScheduledTraining1. No xs:dateTime
        ''' conversion takes place, and the service receives the text in whatever format the caller
        ''' chose.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetTrainingScheduledListItems", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetTrainingScheduledListItems(ByVal trainingType As String, ByVal trainingDate As String) As String
            Dim results() As Object = Me.Invoke("GetTrainingScheduledListItems", New Object() {trainingType, trainingDate})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetTrainingScheduledListItems(ByVal trainingType As String, ByVal trainingDate As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Names the same operation as the blocking method, so the order trainingType then
            ' trainingDate must match its parameters.
            Return Me.BeginInvoke("GetTrainingScheduledListItems", New Object() {trainingType, trainingDate}, callback, asyncState)
        End Function
        
        Public Function EndGetTrainingScheduledListItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetTrainingScheduledListItemsAsync(ByVal trainingType As String, ByVal trainingDate As String)
            ' Passes Nothing as userState to the three-argument overload.
            Me.GetTrainingScheduledListItemsAsync(trainingType, trainingDate, Nothing)
        End Sub
        
        Public Overloads Sub GetTrainingScheduledListItemsAsync(ByVal trainingType As String, ByVal trainingDate As String, ByVal userState As Object)
            If (Me.GetTrainingScheduledListItemsOperationCompleted Is Nothing) Then
                Me.GetTrainingScheduledListItemsOperationCompleted = AddressOf Me.OnGetTrainingScheduledListItemsOperationCompleted
            End If
            ' Both values are strings, so swapping trainingType and trainingDate here compiles and
            ' sends each under the other's name.
            Me.InvokeAsync("GetTrainingScheduledListItems", New Object() {trainingType, trainingDate}, Me.GetTrainingScheduledListItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTrainingScheduledListItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTrainingScheduledListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTrainingScheduledListItemsCompleted(Me, New GetTrainingScheduledListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' selectedVendorIds is one string rather than an array, so however the IDs are joined
        ''' inside it, the proxy sends that text as it is.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetTrainingScheduled", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetTrainingScheduled(ByVal selectedVendorIds As String) As String
            Dim results() As Object = Me.Invoke("GetTrainingScheduled", New Object() {selectedVendorIds})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetTrainingScheduled(ByVal selectedVendorIds As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the request in the background; the result is read later by
            ' EndGetTrainingScheduled with this IAsyncResult.
            Return Me.BeginInvoke("GetTrainingScheduled", New Object() {selectedVendorIds}, callback, asyncState)
        End Function
        
        Public Function EndGetTrainingScheduled(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetTrainingScheduledAsync(ByVal selectedVendorIds As String)
            ' Passes Nothing as userState.
            Me.GetTrainingScheduledAsync(selectedVendorIds, Nothing)
        End Sub
        
        Public Overloads Sub GetTrainingScheduledAsync(ByVal selectedVendorIds As String, ByVal userState As Object)
            If (Me.GetTrainingScheduledOperationCompleted Is Nothing) Then
                Me.GetTrainingScheduledOperationCompleted = AddressOf Me.OnGetTrainingScheduledOperationCompleted
            End If
            ' The single-entry array matches the one parameter of GetTrainingScheduled.
            Me.InvokeAsync("GetTrainingScheduled", New Object() {selectedVendorIds}, Me.GetTrainingScheduledOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTrainingScheduledOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTrainingScheduledCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTrainingScheduledCompleted(Me, New GetTrainingScheduledCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' eventID is an Integer and goes out as xs:int text. For example, selectedVendorIds "5"
        ''' and eventID 42 send GetTrainingScheduledByEventID with a selectedVendorIds child holding
        ''' 5, followed by an eventID child holding 42.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetTrainingScheduledByEventID", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetTrainingScheduledByEventID(ByVal selectedVendorIds As String, ByVal eventID As Integer) As String
            Dim results() As Object = Me.Invoke("GetTrainingScheduledByEventID", New Object() {selectedVendorIds, eventID})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetTrainingScheduledByEventID(ByVal selectedVendorIds As String, ByVal eventID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTrainingScheduledByEventID", New Object() {selectedVendorIds, eventID}, callback, asyncState)
        End Function
        
        Public Function EndGetTrainingScheduledByEventID(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the string from GetTrainingScheduledByEventIDResult, or Nothing if the reply
            ' held no such element.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetTrainingScheduledByEventIDAsync(ByVal selectedVendorIds As String, ByVal eventID As Integer)
            ' Passes Nothing as userState to the three-argument overload.
            Me.GetTrainingScheduledByEventIDAsync(selectedVendorIds, eventID, Nothing)
        End Sub
        
        Public Overloads Sub GetTrainingScheduledByEventIDAsync(ByVal selectedVendorIds As String, ByVal eventID As Integer, ByVal userState As Object)
            If (Me.GetTrainingScheduledByEventIDOperationCompleted Is Nothing) Then
                Me.GetTrainingScheduledByEventIDOperationCompleted = AddressOf Me.OnGetTrainingScheduledByEventIDOperationCompleted
            End If
            ' The array order must stay selectedVendorIds, then eventID, to match the blocking
            ' method's parameters.
            Me.InvokeAsync("GetTrainingScheduledByEventID", New Object() {selectedVendorIds, eventID}, Me.GetTrainingScheduledByEventIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTrainingScheduledByEventIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTrainingScheduledByEventIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTrainingScheduledByEventIDCompleted(Me, New GetTrainingScheduledByEventIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Has the same request shape as GetTrainingScheduled, one selectedVendorIds string, so on
        ''' the wire the two are told apart only by the action URI and the wrapper element name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetTermDisqualifications", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetTermDisqualifications(ByVal selectedVendorIds As String) As String
            Dim results() As Object = Me.Invoke("GetTermDisqualifications", New Object() {selectedVendorIds})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetTermDisqualifications(ByVal selectedVendorIds As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTermDisqualifications", New Object() {selectedVendorIds}, callback, asyncState)
        End Function
        
        Public Function EndGetTermDisqualifications(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetTermDisqualificationsAsync(ByVal selectedVendorIds As String)
            ' Passes Nothing as userState.
            Me.GetTermDisqualificationsAsync(selectedVendorIds, Nothing)
        End Sub
        
        Public Overloads Sub GetTermDisqualificationsAsync(ByVal selectedVendorIds As String, ByVal userState As Object)
            If (Me.GetTermDisqualificationsOperationCompleted Is Nothing) Then
                Me.GetTermDisqualificationsOperationCompleted = AddressOf Me.OnGetTermDisqualificationsOperationCompleted
            End If
            ' Sends the vendor ID string under the attributes of GetTermDisqualifications.
            Me.InvokeAsync("GetTermDisqualifications", New Object() {selectedVendorIds}, Me.GetTermDisqualificationsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTermDisqualificationsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTermDisqualificationsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds GetTermDisqualificationsCompletedEventArgs from the same four values
                ' every handler here passes on, so subscribers read this operation's result
                ' through its own args type.
                RaiseEvent GetTermDisqualificationsCompleted(Me, New GetTermDisqualificationsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
