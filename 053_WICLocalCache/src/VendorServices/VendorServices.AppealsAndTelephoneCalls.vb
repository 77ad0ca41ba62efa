' Client-side operations that call a SOAP web service over HTTP to read and save records named for
' appeals, final dispositions, telephone calls, term disqualifications, follow-up relationships,
' corporate parents and wholesalers, with each reply returned as one string. Each operation comes
' in three call styles: a blocking call, a Begin/End pair for the IAsyncResult pattern, and an
' event-based Async pair whose completion handler raises a Completed event. Only the blocking
' method carries the SOAP attributes. The other styles pass the same operation name string to the
' base class, which uses that name to find those attributes. Each event-based form creates its
' completion delegate once, keeps it in a field and reuses it.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VendorServices

    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Completion handler for GetApplicationSurveys. It takes the base class's
        ''' InvokeCompletedEventArgs and republishes its results, error, cancel flag and user state
        ''' through GetApplicationSurveysCompleted.
        ''' </summary>
        Private Sub OnGetApplicationSurveysOperationCompleted(ByVal arg As Object)
            ' GetApplicationSurveysCompletedEvent is the event's backing delegate. It is Nothing
            ' when no handler is attached, and in that case the outcome is dropped without
            ' building event args.
            If (Not (Me.GetApplicationSurveysCompletedEvent) Is Nothing) Then
                ' The base class hands over the argument as Object, so the cast relies on it being
                ' InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A failed or cancelled call reaches subscribers through the Error and Cancelled
                ' values and is not thrown here, so handlers must check those before using the
                ' result.
                RaiseEvent GetApplicationSurveysCompleted(Me, New GetApplicationSurveysCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The first argument is the SOAPAction header. Literal use with wrapped parameters puts
        ''' one GetFinalDisposition element, in the request namespace, in the body, with each
        ''' argument as a child element named after its parameter. Renaming the parameter or
        ''' changing the namespace therefore changes the message the service receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetFinalDisposition", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetFinalDisposition(ByVal finalDispositionId As Integer) As String
            ' Invoke finds this method's attributes by the name string, serializes the array,
            ' blocks until the reply arrives and throws on a SOAP fault or transport error. For
            ' example, GetFinalDisposition(42) sends finalDispositionId 42, and results(0) holds
            ' the returned string.
            Dim results() As Object = Me.Invoke("GetFinalDisposition", New Object() {finalDispositionId})
            ' If the reply carries no value, results(0) is Nothing and CType passes Nothing
            ' through.
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' Sends the same request without blocking. The callback runs when the reply arrives, and
        ''' asyncState can be read back from the returned IAsyncResult.
        ''' </summary>
        Public Function BeginGetFinalDisposition(ByVal finalDispositionId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFinalDisposition", New Object() {finalDispositionId}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Takes the IAsyncResult that BeginGetFinalDisposition returned. EndInvoke waits if the
        ''' call is still running and rethrows here any error the call hit.
        ''' </summary>
        Public Function EndGetFinalDisposition(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' Overload that passes Nothing as the user state, so the call has no token to tell it
        ''' apart from other pending calls.
        ''' </summary>
        Public Overloads Sub GetFinalDispositionAsync(ByVal finalDispositionId As Integer)
            Me.GetFinalDispositionAsync(finalDispositionId, Nothing)
        End Sub

        ''' <summary>
        ''' The result arrives through GetFinalDispositionCompleted rather than as a return value.
        ''' </summary>
        Public Overloads Sub GetFinalDispositionAsync(ByVal finalDispositionId As Integer, ByVal userState As Object)
            ' The delegate is made only on first use and then kept in the field, so later calls
            ' reuse one callback instead of allocating a new one.
            If (Me.GetFinalDispositionOperationCompleted Is Nothing) Then
                Me.GetFinalDispositionOperationCompleted = AddressOf Me.OnGetFinalDispositionOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context, so the completion handler
            ' and the event run on that context, such as a UI thread, where one exists. A
            ' non-Nothing userState must differ from the state of any call still pending.
            Me.InvokeAsync("GetFinalDisposition", New Object() {finalDispositionId}, Me.GetFinalDispositionOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Callback registered in GetFinalDispositionAsync. It turns the base class's completion
        ''' data into GetFinalDispositionCompletedEventArgs.
        ''' </summary>
        Private Sub OnGetFinalDispositionOperationCompleted(ByVal arg As Object)
            ' Skips all work when no handler is attached to GetFinalDispositionCompleted.
            If (Not (Me.GetFinalDispositionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results stays an Object array, as in the blocking form, and the event args carry
                ' it to subscribers.
                RaiseEvent GetFinalDispositionCompleted(Me, New GetFinalDispositionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Wrapped parameters make the SaveAppeal element hold four children in the order
        ''' startDate, parentId, isEvent, appealXml. startDate is written as an XML dateTime and
        ''' isEvent as true or false.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveAppeal", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveAppeal(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal appealXml As String) As String
            ' appealXml is sent as the text of its element. The serializer escapes any markup in
            ' it instead of embedding it as child elements.
            Dim results() As Object = Me.Invoke("SaveAppeal", New Object() {startDate, parentId, isEvent, appealXml})
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' The array here must match the blocking method's parameter order exactly, because the
        ''' base class serializes it against that signature.
        ''' </summary>
        Public Function BeginSaveAppeal(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal appealXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveAppeal", New Object() {startDate, parentId, isEvent, appealXml}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns the service's reply string and rethrows any failure of the call started by
        ''' BeginSaveAppeal.
        ''' </summary>
        Public Function EndSaveAppeal(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' Overload with no user state that forwards to the full overload.
        ''' </summary>
        Public Overloads Sub SaveAppealAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal appealXml As String)
            Me.SaveAppealAsync(startDate, parentId, isEvent, appealXml, Nothing)
        End Sub

        ''' <summary>
        ''' Reports its outcome only through SaveAppealCompleted.
        ''' </summary>
        Public Overloads Sub SaveAppealAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal appealXml As String, ByVal userState As Object)
            If (Me.SaveAppealOperationCompleted Is Nothing) Then
                Me.SaveAppealOperationCompleted = AddressOf Me.OnSaveAppealOperationCompleted
            End If
            ' The same delegate field serves every SaveAppeal call, and each call's userState is
            ' what tells the results apart in the handler.
            Me.InvokeAsync("SaveAppeal", New Object() {startDate, parentId, isEvent, appealXml}, Me.SaveAppealOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Runs on the context captured by SaveAppealAsync and converts Object-typed completion
        ''' data into SaveAppealCompletedEventArgs.
        ''' </summary>
        Private Sub OnSaveAppealOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveAppealCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState are copied through unchanged, so a handler sees
                ' exactly what the base class reported.
                RaiseEvent SaveAppealCompleted(Me, New SaveAppealCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Six request elements in declared order. The two Integers and the Boolean are serialized
        ''' as values, while the two Strings are sent as element text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveFinalDisposition", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveFinalDisposition(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal eventId As Integer, ByVal followupIds As String, ByVal finalDispositionXml As String) As String
            ' Array slots follow the signature: for (startDate, parentId 7, isEvent False, eventId
            ' 3, followupIds, xml), slot 0 is startDate and slot 5 is xml. Swapping parentId and
            ' eventId would still compile but would send 3 and 7 in the wrong elements.
            Dim results() As Object = Me.Invoke("SaveFinalDisposition", New Object() {startDate, parentId, isEvent, eventId, followupIds, finalDispositionXml})
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' callback and asyncState are extra to the six service arguments and are not sent to the
        ''' service.
        ''' </summary>
        Public Function BeginSaveFinalDisposition(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal eventId As Integer, ByVal followupIds As String, ByVal finalDispositionXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveFinalDisposition", New Object() {startDate, parentId, isEvent, eventId, followupIds, finalDispositionXml}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Call this once per BeginSaveFinalDisposition result. The reply string comes from
        ''' results(0), just as in the blocking form.
        ''' </summary>
        Public Function EndSaveFinalDisposition(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' Forwards with Nothing as the user state.
        ''' </summary>
        Public Overloads Sub SaveFinalDispositionAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal eventId As Integer, ByVal followupIds As String, ByVal finalDispositionXml As String)
            Me.SaveFinalDispositionAsync(startDate, parentId, isEvent, eventId, followupIds, finalDispositionXml, Nothing)
        End Sub

        ''' <summary>
        ''' Event-based form. The reply is read from SaveFinalDispositionCompleted.
        ''' </summary>
        Public Overloads Sub SaveFinalDispositionAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal eventId As Integer, ByVal followupIds As String, ByVal finalDispositionXml As String, ByVal userState As Object)
            ' Creates and stores the delegate only if the field is still empty.
            If (Me.SaveFinalDispositionOperationCompleted Is Nothing) Then
                Me.SaveFinalDispositionOperationCompleted = AddressOf Me.OnSaveFinalDispositionOperationCompleted
            End If
            ' Packs the same six values in the same order as the blocking and Begin forms.
            Me.InvokeAsync("SaveFinalDisposition", New Object() {startDate, parentId, isEvent, eventId, followupIds, finalDispositionXml}, Me.SaveFinalDispositionOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Completion handler that raises SaveFinalDispositionCompleted when someone is listening.
        ''' </summary>
        Private Sub OnSaveFinalDispositionOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveFinalDispositionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveFinalDispositionCompleted(Me, New SaveFinalDispositionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Wrapped literal request with one child element, telephoneId. The reply is a single
        ''' string element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetTelephoneCall", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetTelephoneCall(ByVal telephoneId As Integer) As String
            ' Blocks the calling thread for the whole round trip. Use the Begin or Async forms
            ' where that is not acceptable, such as on a UI thread.
            Dim results() As Object = Me.Invoke("GetTelephoneCall", New Object() {telephoneId})
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' Starts GetTelephoneCall without blocking.
        ''' </summary>
        Public Function BeginGetTelephoneCall(ByVal telephoneId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTelephoneCall", New Object() {telephoneId}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Pairs with BeginGetTelephoneCall and returns the reply string, or throws the call's
        ''' error.
        ''' </summary>
        Public Function EndGetTelephoneCall(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' Overload with no user state.
        ''' </summary>
        Public Overloads Sub GetTelephoneCallAsync(ByVal telephoneId As Integer)
            Me.GetTelephoneCallAsync(telephoneId, Nothing)
        End Sub

        ''' <summary>
        ''' The reply arrives via GetTelephoneCallCompleted.
        ''' </summary>
        Public Overloads Sub GetTelephoneCallAsync(ByVal telephoneId As Integer, ByVal userState As Object)
            ' Fills the cached delegate field on first use only.
            If (Me.GetTelephoneCallOperationCompleted Is Nothing) Then
                Me.GetTelephoneCallOperationCompleted = AddressOf Me.OnGetTelephoneCallOperationCompleted
            End If
            ' Sends telephoneId as the only argument. userState comes back unchanged in the event
            ' args.
            Me.InvokeAsync("GetTelephoneCall", New Object() {telephoneId}, Me.GetTelephoneCallOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Converts the completion data for GetTelephoneCall and raises its event.
        ''' </summary>
        Private Sub OnGetTelephoneCallOperationCompleted(ByVal arg As Object)
            ' No handler attached means nothing further happens.
            If (Not (Me.GetTelephoneCallCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTelephoneCallCompleted(Me, New GetTelephoneCallCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Four request elements: startDate, parentId, isEvent and telephoneCall. The call data
        ''' travels as the text of one string element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveTelephoneCallFollowup", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveTelephoneCallFollowup(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal telephoneCall As String) As String
            ' Invoke uses the operation name to find this method's attributes, so the name string
            ' and the method name must stay identical.
            Dim results() As Object = Me.Invoke("SaveTelephoneCallFollowup", New Object() {startDate, parentId, isEvent, telephoneCall})
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' Non-blocking form. The array mirrors the blocking call's parameter order.
        ''' </summary>
        Public Function BeginSaveTelephoneCallFollowup(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal telephoneCall As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveTelephoneCallFollowup", New Object() {startDate, parentId, isEvent, telephoneCall}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Rethrows here any failure from BeginSaveTelephoneCallFollowup and otherwise returns
        ''' results(0) as a String.
        ''' </summary>
        Public Function EndSaveTelephoneCallFollowup(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' Forwards with Nothing for userState.
        ''' </summary>
        Public Overloads Sub SaveTelephoneCallFollowupAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal telephoneCall As String)
            Me.SaveTelephoneCallFollowupAsync(startDate, parentId, isEvent, telephoneCall, Nothing)
        End Sub

        ''' <summary>
        ''' Result delivered through SaveTelephoneCallFollowupCompleted.
        ''' </summary>
        Public Overloads Sub SaveTelephoneCallFollowupAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal telephoneCall As String, ByVal userState As Object)
            ' Registers the completion delegate once per proxy instance.
            If (Me.SaveTelephoneCallFollowupOperationCompleted Is Nothing) Then
                Me.SaveTelephoneCallFollowupOperationCompleted = AddressOf Me.OnSaveTelephoneCallFollowupOperationCompleted
            End If
            ' Packs the same four values as the blocking form and hands over the cached delegate.
            Me.InvokeAsync("SaveTelephoneCallFollowup", New Object() {startDate, parentId, isEvent, telephoneCall}, Me.SaveTelephoneCallFollowupOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises SaveTelephoneCallFollowupCompleted with the copied completion values.
        ''' </summary>
        Private Sub OnSaveTelephoneCallFollowupOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveTelephoneCallFollowupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveTelephoneCallFollowupCompleted(Me, New SaveTelephoneCallFollowupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Three request elements: startDate, description and telephoneCall. The compression
        ''' attribute applies the extension it names to this operation's messages.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveTelephoneCallEvent", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveTelephoneCallEvent(ByVal startDate As Date, ByVal description As String, ByVal telephoneCall As String) As String
            ' Unlike the follow-up save, no parent id or event flag is sent, only the date and the
            ' two strings.
            Dim results() As Object = Me.Invoke("SaveTelephoneCallEvent", New Object() {startDate, description, telephoneCall})
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' Begins SaveTelephoneCallEvent and returns at once.
        ''' </summary>
        Public Function BeginSaveTelephoneCallEvent(ByVal startDate As Date, ByVal description As String, ByVal telephoneCall As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveTelephoneCallEvent", New Object() {startDate, description, telephoneCall}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Waits for and returns the reply string, or rethrows the call's error.
        ''' </summary>
        Public Function EndSaveTelephoneCallEvent(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' No-state overload.
        ''' </summary>
        Public Overloads Sub SaveTelephoneCallEventAsync(ByVal startDate As Date, ByVal description As String, ByVal telephoneCall As String)
            Me.SaveTelephoneCallEventAsync(startDate, description, telephoneCall, Nothing)
        End Sub

        ''' <summary>
        ''' Reports its outcome through SaveTelephoneCallEventCompleted.
        ''' </summary>
        Public Overloads Sub SaveTelephoneCallEventAsync(ByVal startDate As Date, ByVal description As String, ByVal telephoneCall As String, ByVal userState As Object)
            ' Lazily creates the shared completion delegate.
            If (Me.SaveTelephoneCallEventOperationCompleted Is Nothing) Then
                Me.SaveTelephoneCallEventOperationCompleted = AddressOf Me.OnSaveTelephoneCallEventOperationCompleted
            End If
            ' userState is not sent to the service. It is only handed back to the handler.
            Me.InvokeAsync("SaveTelephoneCallEvent", New Object() {startDate, description, telephoneCall}, Me.SaveTelephoneCallEventOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Turns the completion data into SaveTelephoneCallEventCompletedEventArgs for subscribers.
        ''' </summary>
        Private Sub OnSaveTelephoneCallEventOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveTelephoneCallEventCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveTelephoneCallEventCompleted(Me, New SaveTelephoneCallEventCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Single Integer request element, termDisqualificationId, inside a GetTermDisqualification
        ''' wrapper element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetTermDisqualification", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetTermDisqualification(ByVal termDisqualificationId As Integer) As String
            ' Blocks until the reply arrives. results(0) is the single string result.
            Dim results() As Object = Me.Invoke("GetTermDisqualification", New Object() {termDisqualificationId})
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' Non-blocking start of GetTermDisqualification.
        ''' </summary>
        Public Function BeginGetTermDisqualification(ByVal termDisqualificationId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTermDisqualification", New Object() {termDisqualificationId}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Ends the call begun by BeginGetTermDisqualification.
        ''' </summary>
        Public Function EndGetTermDisqualification(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' Forwards without a user state.
        ''' </summary>
        Public Overloads Sub GetTermDisqualificationAsync(ByVal termDisqualificationId As Integer)
            Me.GetTermDisqualificationAsync(termDisqualificationId, Nothing)
        End Sub

        ''' <summary>
        ''' The result comes through GetTermDisqualificationCompleted.
        ''' </summary>
        Public Overloads Sub GetTermDisqualificationAsync(ByVal termDisqualificationId As Integer, ByVal userState As Object)
            ' Builds the delegate only the first time an Async call is made.
            If (Me.GetTermDisqualificationOperationCompleted Is Nothing) Then
                Me.GetTermDisqualificationOperationCompleted = AddressOf Me.OnGetTermDisqualificationOperationCompleted
            End If
            ' Starts the call. The completion delegate runs later on the captured context.
            Me.InvokeAsync("GetTermDisqualification", New Object() {termDisqualificationId}, Me.GetTermDisqualificationOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises GetTermDisqualificationCompleted if it has handlers.
        ''' </summary>
        Private Sub OnGetTermDisqualificationOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTermDisqualificationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTermDisqualificationCompleted(Me, New GetTermDisqualificationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends parentFollowupActivityId as the only argument. The reply is one string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetFollowupRelationships", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetFollowupRelationships(ByVal parentFollowupActivityId As Integer) As String
            ' Serializes one Integer, waits, and throws on a fault or transport error.
            Dim results() As Object = Me.Invoke("GetFollowupRelationships", New Object() {parentFollowupActivityId})
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' Begins the call and returns an IAsyncResult for EndGetFollowupRelationships.
        ''' </summary>
        Public Function BeginGetFollowupRelationships(ByVal parentFollowupActivityId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFollowupRelationships", New Object() {parentFollowupActivityId}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns the reply string from the finished asynchronous call.
        ''' </summary>
        Public Function EndGetFollowupRelationships(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' Overload with no user state.
        ''' </summary>
        Public Overloads Sub GetFollowupRelationshipsAsync(ByVal parentFollowupActivityId As Integer)
            Me.GetFollowupRelationshipsAsync(parentFollowupActivityId, Nothing)
        End Sub

        ''' <summary>
        ''' Result read from GetFollowupRelationshipsCompleted.
        ''' </summary>
        Public Overloads Sub GetFollowupRelationshipsAsync(ByVal parentFollowupActivityId As Integer, ByVal userState As Object)
            ' Stores the completion delegate in its field on first use.
            If (Me.GetFollowupRelationshipsOperationCompleted Is Nothing) Then
                Me.GetFollowupRelationshipsOperationCompleted = AddressOf Me.OnGetFollowupRelationshipsOperationCompleted
            End If
            ' Passes the cached delegate so every call shares one completion path.
            Me.InvokeAsync("GetFollowupRelationships", New Object() {parentFollowupActivityId}, Me.GetFollowupRelationshipsOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Copies results, error, cancel flag and state into the operation's event args.
        ''' </summary>
        Private Sub OnGetFollowupRelationshipsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFollowupRelationshipsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFollowupRelationshipsCompleted(Me, New GetFollowupRelationshipsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' One String element, corporateParent, is the entire request body content.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveCorporateParent", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveCorporateParent(ByVal corporateParent As String) As String
            ' The record string is sent as escaped element text. The service's reply string is
            ' returned from results(0).
            Dim results() As Object = Me.Invoke("SaveCorporateParent", New Object() {corporateParent})
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' Non-blocking start of SaveCorporateParent.
        ''' </summary>
        Public Function BeginSaveCorporateParent(ByVal corporateParent As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveCorporateParent", New Object() {corporateParent}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Completes SaveCorporateParent and surfaces any error it hit.
        ''' </summary>
        Public Function EndSaveCorporateParent(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' Forwards with Nothing as the state.
        ''' </summary>
        Public Overloads Sub SaveCorporateParentAsync(ByVal corporateParent As String)
            Me.SaveCorporateParentAsync(corporateParent, Nothing)
        End Sub

        ''' <summary>
        ''' Event-based form of SaveCorporateParent.
        ''' </summary>
        Public Overloads Sub SaveCorporateParentAsync(ByVal corporateParent As String, ByVal userState As Object)
            ' The delegate is created once and reused.
            If (Me.SaveCorporateParentOperationCompleted Is Nothing) Then
                Me.SaveCorporateParentOperationCompleted = AddressOf Me.OnSaveCorporateParentOperationCompleted
            End If
            ' Sends the same single-element array as the blocking form.
            Me.InvokeAsync("SaveCorporateParent", New Object() {corporateParent}, Me.SaveCorporateParentOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises SaveCorporateParentCompleted when a handler is attached.
        ''' </summary>
        Private Sub OnSaveCorporateParentOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveCorporateParentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveCorporateParentCompleted(Me, New SaveCorporateParentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Five request elements: the wholesaler string followed by four Booleans, each written as
        ''' true or false.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveWholesaler", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveWholesaler(ByVal wholesaler As String, ByVal formula As Boolean, ByVal grocery As Boolean, ByVal milk As Boolean, ByVal pharmacy As Boolean) As String
            ' The four Booleans sit in slots 1 to 4 in declared order. For example, (w, True,
            ' False, False, True) sends formula true, grocery false, milk false and pharmacy true,
            ' so reordering them silently swaps which flag the service sees.
            Dim results() As Object = Me.Invoke("SaveWholesaler", New Object() {wholesaler, formula, grocery, milk, pharmacy})
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' Begin form. The array keeps the same five-slot order as the blocking call.
        ''' </summary>
        Public Function BeginSaveWholesaler(ByVal wholesaler As String, ByVal formula As Boolean, ByVal grocery As Boolean, ByVal milk As Boolean, ByVal pharmacy As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveWholesaler", New Object() {wholesaler, formula, grocery, milk, pharmacy}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns the reply string once the asynchronous SaveWholesaler finishes, or rethrows its
        ''' error.
        ''' </summary>
        Public Function EndSaveWholesaler(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' Overload with no user state.
        ''' </summary>
        Public Overloads Sub SaveWholesalerAsync(ByVal wholesaler As String, ByVal formula As Boolean, ByVal grocery As Boolean, ByVal milk As Boolean, ByVal pharmacy As Boolean)
            Me.SaveWholesalerAsync(wholesaler, formula, grocery, milk, pharmacy, Nothing)
        End Sub

        ''' <summary>
        ''' Result delivered via SaveWholesalerCompleted.
        ''' </summary>
        Public Overloads Sub SaveWholesalerAsync(ByVal wholesaler As String, ByVal formula As Boolean, ByVal grocery As Boolean, ByVal milk As Boolean, ByVal pharmacy As Boolean, ByVal userState As Object)
            ' Lazily sets up the completion delegate.
            If (Me.SaveWholesalerOperationCompleted Is Nothing) Then
                Me.SaveWholesalerOperationCompleted = AddressOf Me.OnSaveWholesalerOperationCompleted
            End If
            ' Same five arguments. userState is returned in the event args and is not sent to the
            ' service.
            Me.InvokeAsync("SaveWholesaler", New Object() {wholesaler, formula, grocery, milk, pharmacy}, Me.SaveWholesalerOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Final completion handler. It raises SaveWholesalerCompleted with the call's outcome when
        ''' listened to.
        ''' </summary>
        Private Sub OnSaveWholesalerOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveWholesalerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveWholesalerCompleted(Me, New SaveWholesalerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

    End Class

End Namespace
