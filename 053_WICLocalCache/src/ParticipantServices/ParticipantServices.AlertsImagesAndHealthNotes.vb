' Wraps remote SOAP operations for alerts, member images, health notes, risk factors and pregnancy
' records as methods of a client proxy built on SoapHttpClientProtocol. Most operations come in
' three call styles: a blocking call that returns element 0 of the result array as a String, a
' Begin/End pair following the IAsyncResult pattern, and an event-based XxxAsync overload that
' reports back through an XxxCompleted event. The event-based path keeps per-operation state in
' the XxxOperationCompleted delegate fields, which are filled on first use and reused for every
' later call. Each style names its operation by a string that must match the blocking method
' carrying the SoapDocumentMethod attribute, so that method's attributes govern how all three
' styles serialize.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ParticipantServices
    
    Partial Public Class ParticipantServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Starts GetHealthNotes without blocking. The userState travels unchanged to the completed
        ''' event and identifies this call, so reusing a non-Nothing userState while an earlier call
        ''' with it is still pending makes InvokeAsync throw an ArgumentException.
        ''' </summary>
        Public Overloads Sub GetHealthNotesAsync(ByVal stateWicId As String, ByVal noteTypes As String, ByVal userState As Object)
            ' The callback delegate is created once and kept in the field, so later calls reuse
            ' the same SendOrPostCallback instead of allocating a new one.
            If (Me.GetHealthNotesOperationCompleted Is Nothing) Then
                Me.GetHealthNotesOperationCompleted = AddressOf Me.OnGetHealthNotesOperationCompleted
            End If
            ' Arguments are packed by position: stateWicId first, then noteTypes. InvokeAsync
            ' finds the SOAP metadata through the GetHealthNotes method named by this string, so
            ' the order here must match that method's parameter list.
            Me.InvokeAsync("GetHealthNotes", New Object() {stateWicId, noteTypes}, Me.GetHealthNotesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the call finishes, on the synchronization context captured when InvokeAsync
        ''' started, so a client with a UI thread receives the event on that thread.
        ''' </summary>
        Private Sub OnGetHealthNotesOperationCompleted(ByVal arg As Object)
            ' GetHealthNotesCompletedEvent is the hidden field that VB creates to back the
            ' GetHealthNotesCompleted event. When no handler is attached it is Nothing, no event
            ' arguments are built, and the outcome of the call is dropped.
            If (Not (Me.GetHealthNotesCompletedEvent) Is Nothing) Then
                ' The framework passes the outcome as a plain Object, so this cast recovers
                ' Results, Error, Cancelled and UserState.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed on unchanged, so a handler has to check them
                ' before reading the result of a failed or cancelled call.
                RaiseEvent GetHealthNotesCompleted(Me, New GetHealthNotesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' CompressionSoapExtensionAttribute attaches its SOAP extension to this method's request
        ''' and response messages only. The SoapDocumentMethod attribute sets the SOAPAction URI,
        ''' the namespaces and the document/literal wrapped style, so stateWicId and addedDate go
        ''' out as child elements of a GetMemberImage wrapper element.
        ''' </summary>
        <CompressionSoapExtensionAttribute()>  _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetMemberImage", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMemberImage(ByVal stateWicId As String, ByVal addedDate As String) As String
            ' Invoke blocks until the response arrives, and it throws on a SOAP fault or transport
            ' error rather than returning. The string must equal this method's own name, because
            ' the proxy finds the attributes above by reflection on that name.
            Dim results() As Object = Me.Invoke("GetMemberImage", New Object() {stateWicId, addedDate})
            ' The wrapped response carries a single return value at index 0. CType gives Nothing
            ' when that value is Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' BeginInvoke sends the same request and returns at once. The returned IAsyncResult must
        ''' later be passed to EndGetMemberImage, and callback, if given, runs once the response is
        ''' ready.
        ''' </summary>
        Public Function BeginGetMemberImage(ByVal stateWicId As String, ByVal addedDate As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetMemberImage", New Object() {stateWicId, addedDate}, callback, asyncState)
        End Function
        
        Public Function EndGetMemberImage(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call is still running and rethrows any fault or transport
            ' error from it, so exceptions surface here rather than in BeginGetMemberImage.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so the completed event carries no caller state and the
        ''' duplicate-userState check never applies.
        ''' </summary>
        Public Overloads Sub GetMemberImageAsync(ByVal stateWicId As String, ByVal addedDate As String)
            Me.GetMemberImageAsync(stateWicId, addedDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the completion delegate, then queues the call with stateWicId and addedDate in
        ''' the same order as the blocking GetMemberImage.
        ''' </summary>
        Public Overloads Sub GetMemberImageAsync(ByVal stateWicId As String, ByVal addedDate As String, ByVal userState As Object)
            If (Me.GetMemberImageOperationCompleted Is Nothing) Then
                Me.GetMemberImageOperationCompleted = AddressOf Me.OnGetMemberImageOperationCompleted
            End If
            Me.InvokeAsync("GetMemberImage", New Object() {stateWicId, addedDate}, Me.GetMemberImageOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the framework's untyped completion callback into the typed GetMemberImageCompleted
        ''' event, and does nothing when no handler is attached.
        ''' </summary>
        Private Sub OnGetMemberImageOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMemberImageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMemberImageCompleted(Me, New GetMemberImageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same attribute pair as GetMemberImage. In the wrapped style the lone stateWicId is still
        ''' sent inside a GetMemberImageItems element.
        ''' </summary>
        <CompressionSoapExtensionAttribute()>  _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetMemberImageItems", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMemberImageItems(ByVal stateWicId As String) As String
            ' Invoke takes its parameters as a positional Object array, so even a single argument
            ' goes into a one-element array.
            Dim results() As Object = Me.Invoke("GetMemberImageItems", New Object() {stateWicId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetMemberImageItems(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetMemberImageItems", New Object() {stateWicId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Accepts only the IAsyncResult returned by BeginGetMemberImageItems. Element 0 of the
        ''' results is the server's String reply.
        ''' </summary>
        Public Function EndGetMemberImageItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards to the userState overload with Nothing.
        ''' </summary>
        Public Overloads Sub GetMemberImageItemsAsync(ByVal stateWicId As String)
            Me.GetMemberImageItemsAsync(stateWicId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Sets the shared completion delegate before InvokeAsync so that
        ''' OnGetMemberImageItemsOperationCompleted receives the outcome.
        ''' </summary>
        Public Overloads Sub GetMemberImageItemsAsync(ByVal stateWicId As String, ByVal userState As Object)
            If (Me.GetMemberImageItemsOperationCompleted Is Nothing) Then
                Me.GetMemberImageItemsOperationCompleted = AddressOf Me.OnGetMemberImageItemsOperationCompleted
            End If
            Me.InvokeAsync("GetMemberImageItems", New Object() {stateWicId}, Me.GetMemberImageItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetMemberImageItemsCompleted with the typed arguments, and only when a handler is
        ''' attached.
        ''' </summary>
        Private Sub OnGetMemberImageItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMemberImageItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMemberImageItemsCompleted(Me, New GetMemberImageItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The attributes here are listed in a different order from most methods in this class,
        ''' which has no effect. The brackets around protected only escape the VB keyword and are
        ''' not part of the name, so the value is serialized as an element named protected.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetHouseholdAlerts", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetHouseholdAlerts(ByVal householdId As String, ByVal [protected] As Boolean) As String
            ' Boxing the Boolean into the Object array drops its static type, so only its position
            ' ties it to the protected parameter. Both householdId and the flag must keep this
            ' order.
            Dim results() As Object = Me.Invoke("GetHouseholdAlerts", New Object() {householdId, [protected]})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same request as GetHouseholdAlerts, started without waiting. The call must be completed
        ''' with EndGetHouseholdAlerts.
        ''' </summary>
        Public Function BeginGetHouseholdAlerts(ByVal householdId As String, ByVal [protected] As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetHouseholdAlerts", New Object() {householdId, [protected]}, callback, asyncState)
        End Function
        
        Public Function EndGetHouseholdAlerts(ByVal asyncResult As System.IAsyncResult) As String
            ' Any fault from the server is rethrown here when the result is collected.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards to the userState overload with Nothing, passing the Boolean flag through
        ''' unchanged.
        ''' </summary>
        Public Overloads Sub GetHouseholdAlertsAsync(ByVal householdId As String, ByVal [protected] As Boolean)
            Me.GetHouseholdAlertsAsync(householdId, [protected], Nothing)
        End Sub
        
        ''' <summary>
        ''' InvokeAsync reuses the metadata of the blocking GetHouseholdAlerts, so the flag reaches
        ''' the server exactly as it would in the blocking call.
        ''' </summary>
        Public Overloads Sub GetHouseholdAlertsAsync(ByVal householdId As String, ByVal [protected] As Boolean, ByVal userState As Object)
            If (Me.GetHouseholdAlertsOperationCompleted Is Nothing) Then
                Me.GetHouseholdAlertsOperationCompleted = AddressOf Me.OnGetHouseholdAlertsOperationCompleted
            End If
            Me.InvokeAsync("GetHouseholdAlerts", New Object() {householdId, [protected]}, Me.GetHouseholdAlertsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Translates the completion into GetHouseholdAlertsCompleted. The typed event arguments
        ''' get the same Results array that the blocking call reads at index 0.
        ''' </summary>
        Private Sub OnGetHouseholdAlertsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetHouseholdAlertsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetHouseholdAlertsCompleted(Me, New GetHouseholdAlertsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The alert travels as a single String element, so the caller must turn any structured
        ''' content into text first. XmlSerializer escapes markup characters in it, such as &lt; and
        ''' &amp;.
        ''' </summary>
        <CompressionSoapExtensionAttribute()>  _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveAlert", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveAlert(ByVal alert As String) As String
            ' The reply comes back as an uninterpreted String, and this class does not parse it.
            Dim results() As Object = Me.Invoke("SaveAlert", New Object() {alert})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts SaveAlert without blocking. The caller must pair it with EndSaveAlert to collect
        ''' the reply or the error.
        ''' </summary>
        Public Function BeginSaveAlert(ByVal alert As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveAlert", New Object() {alert}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke rethrows server faults, so a failed save surfaces here.
        ''' </summary>
        Public Function EndSaveAlert(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveAlertAsync(ByVal alert As String)
            Me.SaveAlertAsync(alert, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same event-based flow as the other XxxAsync overloads, with one argument in the array.
        ''' </summary>
        Public Overloads Sub SaveAlertAsync(ByVal alert As String, ByVal userState As Object)
            If (Me.SaveAlertOperationCompleted Is Nothing) Then
                Me.SaveAlertOperationCompleted = AddressOf Me.OnSaveAlertOperationCompleted
            End If
            Me.InvokeAsync("SaveAlert", New Object() {alert}, Me.SaveAlertOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SaveAlertCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnSaveAlertOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveAlertCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveAlertCompleted(Me, New SaveAlertCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The image goes as one String, so its entire content is carried inline in the SOAP body.
        ''' The parameter name MemberImage, capital letter included, becomes the element name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveMemberImage", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function SaveMemberImage(ByVal MemberImage As String) As String
            ' With a large image this call blocks until the whole request has been sent and the
            ' reply has arrived.
            Dim results() As Object = Me.Invoke("SaveMemberImage", New Object() {MemberImage})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends the same image payload without waiting. EndSaveMemberImage collects the reply.
        ''' </summary>
        Public Function BeginSaveMemberImage(ByVal MemberImage As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveMemberImage", New Object() {MemberImage}, callback, asyncState)
        End Function
        
        Public Function EndSaveMemberImage(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveMemberImageAsync(ByVal MemberImage As String)
            Me.SaveMemberImageAsync(MemberImage, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the completion delegate, then queues the upload. The outcome arrives through
        ''' SaveMemberImageCompleted.
        ''' </summary>
        Public Overloads Sub SaveMemberImageAsync(ByVal MemberImage As String, ByVal userState As Object)
            If (Me.SaveMemberImageOperationCompleted Is Nothing) Then
                Me.SaveMemberImageOperationCompleted = AddressOf Me.OnSaveMemberImageOperationCompleted
            End If
            Me.InvokeAsync("SaveMemberImage", New Object() {MemberImage}, Me.SaveMemberImageOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the framework outcome in SaveMemberImageCompletedEventArgs for the event's
        ''' handlers.
        ''' </summary>
        Private Sub OnSaveMemberImageOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveMemberImageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveMemberImageCompleted(Me, New SaveMemberImageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Although the parameter is named healthNoteXml, its declared type is String, so any
        ''' markup in it is escaped and sent as text, not as embedded XML elements.
        ''' </summary>
        <CompressionSoapExtensionAttribute()>  _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveHealthNote", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveHealthNote(ByVal healthNoteXml As String) As String
            ' Blocking call. A SOAP fault raises an exception instead of returning a value.
            Dim results() As Object = Me.Invoke("SaveHealthNote", New Object() {healthNoteXml})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts SaveHealthNote without blocking. It must be paired with EndSaveHealthNote.
        ''' </summary>
        Public Function BeginSaveHealthNote(ByVal healthNoteXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveHealthNote", New Object() {healthNoteXml}, callback, asyncState)
        End Function
        
        Public Function EndSaveHealthNote(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveHealthNoteAsync(ByVal healthNoteXml As String)
            Me.SaveHealthNoteAsync(healthNoteXml, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues the call through InvokeAsync. OnSaveHealthNoteOperationCompleted raises the typed
        ''' event when it finishes.
        ''' </summary>
        Public Overloads Sub SaveHealthNoteAsync(ByVal healthNoteXml As String, ByVal userState As Object)
            If (Me.SaveHealthNoteOperationCompleted Is Nothing) Then
                Me.SaveHealthNoteOperationCompleted = AddressOf Me.OnSaveHealthNoteOperationCompleted
            End If
            Me.InvokeAsync("SaveHealthNote", New Object() {healthNoteXml}, Me.SaveHealthNoteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Builds SaveHealthNoteCompletedEventArgs only when something is listening.
        ''' </summary>
        Private Sub OnSaveHealthNoteOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveHealthNoteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveHealthNoteCompleted(Me, New SaveHealthNoteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' alertId is an Integer and is serialized as an xs:int element. Zero and negative values
        ''' are sent unchanged, since nothing here checks them.
        ''' </summary>
        <CompressionSoapExtensionAttribute()>  _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteAlert", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteAlert(ByVal alertId As Integer) As String
            ' The Integer is boxed into the array, and only its position links it to the alertId
            ' parameter.
            Dim results() As Object = Me.Invoke("DeleteAlert", New Object() {alertId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts DeleteAlert without blocking. EndDeleteAlert returns the String reply.
        ''' </summary>
        Public Function BeginDeleteAlert(ByVal alertId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteAlert", New Object() {alertId}, callback, asyncState)
        End Function
        
        Public Function EndDeleteAlert(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub DeleteAlertAsync(ByVal alertId As Integer)
            Me.DeleteAlertAsync(alertId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same cached-delegate and InvokeAsync flow as the other operations.
        ''' </summary>
        Public Overloads Sub DeleteAlertAsync(ByVal alertId As Integer, ByVal userState As Object)
            If (Me.DeleteAlertOperationCompleted Is Nothing) Then
                Me.DeleteAlertOperationCompleted = AddressOf Me.OnDeleteAlertOperationCompleted
            End If
            Me.InvokeAsync("DeleteAlert", New Object() {alertId}, Me.DeleteAlertOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises DeleteAlertCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnDeleteAlertOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteAlertCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteAlertCompleted(Me, New DeleteAlertCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GetMemberImage takes addedDate as a String, but this method takes a Date, which
        ''' XmlSerializer writes in the xs:dateTime form yyyy-MM-ddTHH:mm:ss. The capitalized
        ''' parameter names StateWicId and AddedDate set the element names as written.
        ''' </summary>
        <CompressionSoapExtensionAttribute()>  _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteMemberImage", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteMemberImage(ByVal StateWicId As String, ByVal AddedDate As Date) As String
            ' The Date is boxed into the array in second position, after StateWicId.
            Dim results() As Object = Me.Invoke("DeleteMemberImage", New Object() {StateWicId, AddedDate})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the delete without blocking. EndDeleteMemberImage collects the reply or rethrows
        ''' the error.
        ''' </summary>
        Public Function BeginDeleteMemberImage(ByVal StateWicId As String, ByVal AddedDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteMemberImage", New Object() {StateWicId, AddedDate}, callback, asyncState)
        End Function
        
        Public Function EndDeleteMemberImage(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub DeleteMemberImageAsync(ByVal StateWicId As String, ByVal AddedDate As Date)
            Me.DeleteMemberImageAsync(StateWicId, AddedDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues the delete. The outcome comes back through DeleteMemberImageCompleted.
        ''' </summary>
        Public Overloads Sub DeleteMemberImageAsync(ByVal StateWicId As String, ByVal AddedDate As Date, ByVal userState As Object)
            If (Me.DeleteMemberImageOperationCompleted Is Nothing) Then
                Me.DeleteMemberImageOperationCompleted = AddressOf Me.OnDeleteMemberImageOperationCompleted
            End If
            Me.InvokeAsync("DeleteMemberImage", New Object() {StateWicId, AddedDate}, Me.DeleteMemberImageOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises DeleteMemberImageCompleted with the typed arguments when a handler exists.
        ''' </summary>
        Private Sub OnDeleteMemberImageOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteMemberImageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteMemberImageCompleted(Me, New DeleteMemberImageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' riskFactorReferences is a single String, so the caller must encode a set of references
        ''' into that one value. The reply also comes back as one String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/AssignRiskFactors", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function AssignRiskFactors(ByVal stateWicId As String, ByVal riskFactorReferences As String) As String
            ' stateWicId goes first and riskFactorReferences second, matching the parameter order
            ' that the metadata lookup uses.
            Dim results() As Object = Me.Invoke("AssignRiskFactors", New Object() {stateWicId, riskFactorReferences})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts AssignRiskFactors without blocking. It must be paired with EndAssignRiskFactors.
        ''' </summary>
        Public Function BeginAssignRiskFactors(ByVal stateWicId As String, ByVal riskFactorReferences As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AssignRiskFactors", New Object() {stateWicId, riskFactorReferences}, callback, asyncState)
        End Function
        
        Public Function EndAssignRiskFactors(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub AssignRiskFactorsAsync(ByVal stateWicId As String, ByVal riskFactorReferences As String)
            Me.AssignRiskFactorsAsync(stateWicId, riskFactorReferences, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the completion delegate on first use, then queues the call with both strings in
        ''' order.
        ''' </summary>
        Public Overloads Sub AssignRiskFactorsAsync(ByVal stateWicId As String, ByVal riskFactorReferences As String, ByVal userState As Object)
            If (Me.AssignRiskFactorsOperationCompleted Is Nothing) Then
                Me.AssignRiskFactorsOperationCompleted = AddressOf Me.OnAssignRiskFactorsOperationCompleted
            End If
            Me.InvokeAsync("AssignRiskFactors", New Object() {stateWicId, riskFactorReferences}, Me.AssignRiskFactorsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises AssignRiskFactorsCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnAssignRiskFactorsOperationCompleted(ByVal arg As Object)
            If (Not (Me.AssignRiskFactorsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AssignRiskFactorsCompleted(Me, New AssignRiskFactorsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Looks up a pregnancy record by a numeric id that is serialized as xs:int. The reply is
        ''' returned as a String.
        ''' </summary>
        <CompressionSoapExtensionAttribute()>  _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetPregnancy", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPregnancy(ByVal pregnancyId As Integer) As String
            ' Blocking call. Element 0 of the results is the record text.
            Dim results() As Object = Me.Invoke("GetPregnancy", New Object() {pregnancyId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts GetPregnancy without blocking. It must be paired with EndGetPregnancy.
        ''' </summary>
        Public Function BeginGetPregnancy(ByVal pregnancyId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPregnancy", New Object() {pregnancyId}, callback, asyncState)
        End Function
        
        Public Function EndGetPregnancy(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetPregnancyAsync(ByVal pregnancyId As Integer)
            Me.GetPregnancyAsync(pregnancyId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same event-based flow. The Integer id is boxed into the argument array.
        ''' </summary>
        Public Overloads Sub GetPregnancyAsync(ByVal pregnancyId As Integer, ByVal userState As Object)
            If (Me.GetPregnancyOperationCompleted Is Nothing) Then
                Me.GetPregnancyOperationCompleted = AddressOf Me.OnGetPregnancyOperationCompleted
            End If
            Me.InvokeAsync("GetPregnancy", New Object() {pregnancyId}, Me.GetPregnancyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetPregnancyCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnGetPregnancyOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPregnancyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPregnancyCompleted(Me, New GetPregnancyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Looks up by stateWicId rather than by numeric id. The exact spelling
        ''' GetPregnancyByStatewicid must be kept, because Invoke, BeginInvoke and InvokeAsync all
        ''' find this method by that string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetPregnancyByStatewicid", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetPregnancyByStatewicid(ByVal stateWicId As String) As String
            ' The single stateWicId is sent inside a GetPregnancyByStatewicid wrapper element.
            Dim results() As Object = Me.Invoke("GetPregnancyByStatewicid", New Object() {stateWicId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the lookup without blocking. EndGetPregnancyByStatewicid returns the reply.
        ''' </summary>
        Public Function BeginGetPregnancyByStatewicid(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPregnancyByStatewicid", New Object() {stateWicId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke rethrows any fault raised while the call ran.
        ''' </summary>
        Public Function EndGetPregnancyByStatewicid(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards to the userState overload with Nothing.
        ''' </summary>
        Public Overloads Sub GetPregnancyByStatewicidAsync(ByVal stateWicId As String)
            Me.GetPregnancyByStatewicidAsync(stateWicId, Nothing)
        End Sub
        
    End Class
    
End Namespace
