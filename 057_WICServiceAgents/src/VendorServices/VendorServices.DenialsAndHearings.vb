' Client-side proxy operations that send SOAP requests to a remote vendor service and return each
' reply as a String. Each operation is built on SoapHttpClientProtocol in up to three forms: a
' blocking call through Invoke, a Begin/End pair over BeginInvoke and EndInvoke, and an
' event-based XxxAsync method that calls InvokeAsync. In the event-based form, a private
' completion routine turns the library's InvokeCompletedEventArgs into a typed XxxCompleted event.
' The completion delegates that the Async methods fill in lazily are fields shared by every call
' on the same proxy instance. The operation name strings passed to the base class must match the
' public method names.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VendorServices
    
    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion routine for the event-based GetActionDates call. The base class calls it
        ''' after InvokeAsync finishes and passes the outcome boxed as Object.
        ''' </summary>
        Private Sub OnGetActionDatesOperationCompleted(ByVal arg As Object)
            ' GetActionDatesCompletedEvent is the hidden backing field of the
            ' GetActionDatesCompleted event. Testing it first skips the cast and the allocation of
            ' event args when no handler is attached.
            If (Not (Me.GetActionDatesCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands its completion delegate an InvokeCompletedEventArgs, so this
                ' cast matches what the base class supplies.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A failed or cancelled remote call does not throw here. The failure travels in
                ' Error and Cancelled, so handlers must inspect those before reading the result.
                RaiseEvent GetActionDatesCompleted(Me, New GetActionDatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The first argument is the SOAPAction URI sent with the request. Wrapped style puts the
        ''' parameters inside one element named after the operation in RequestNamespace, and Literal
        ''' use serializes them by XML schema instead of SOAP encoding. Each operation in this file
        ''' also carries CompressionSoapExtensionAttribute beside the binding.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveActionDates", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveActionDates(ByVal ActionDates As String) As String
            ' Invoke finds this method's SOAP attributes by the name string, so the string must
            ' stay identical to the method name. A SOAP fault or transport failure surfaces as an
            ' exception from this line rather than as a return value.
            Dim results() As Object = Me.Invoke("SaveActionDates", New Object() {ActionDates})
            ' The return value is at index 0 of the results array. A nil reply arrives as Nothing,
            ' and CType passes it through as a null String.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking the caller. The callback runs when the reply
        ''' arrives, and asyncState comes back as the AsyncState of the returned IAsyncResult.
        ''' </summary>
        Public Function BeginSaveActionDates(ByVal ActionDates As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveActionDates", New Object() {ActionDates}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult returned by BeginSaveActionDates. EndInvoke waits if the
        ''' reply is not in yet and rethrows here any failure that occurred during the call.
        ''' </summary>
        Public Function EndSaveActionDates(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so UserState in the completed event will be Nothing.
        ''' </summary>
        Public Overloads Sub SaveActionDatesAsync(ByVal ActionDates As String)
            Me.SaveActionDatesAsync(ActionDates, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns immediately and reports through SaveActionDatesCompleted. The userState value
        ''' also identifies this pending call to the base class, for example when CancelAsync is
        ''' given the same object.
        ''' </summary>
        Public Overloads Sub SaveActionDatesAsync(ByVal ActionDates As String, ByVal userState As Object)
            ' The delegate is created once per proxy instance and then reused by every later
            ' SaveActionDatesAsync call. It must be set before InvokeAsync is called.
            If (Me.SaveActionDatesOperationCompleted Is Nothing) Then
                Me.SaveActionDatesOperationCompleted = AddressOf Me.OnSaveActionDatesOperationCompleted
            End If
            ' InvokeAsync captures the current synchronization context. In a UI application, the
            ' completion delegate, and therefore the event, runs back on the thread that started
            ' the call.
            Me.InvokeAsync("SaveActionDates", New Object() {ActionDates}, Me.SaveActionDatesOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveActionDatesOperationCompleted(ByVal arg As Object)
            ' Raising only when a handler exists means a call started with no subscriber finishes
            ' silently, and its result is discarded.
            If (Not (Me.SaveActionDatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded unchanged. The typed args
                ' expose the String that EndSaveActionDates would otherwise have returned.
                RaiseEvent SaveActionDatesCompleted(Me, New SaveActionDatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same binding as the other operations. Only the SOAPAction URI and the wrapper element
        ''' name differ, and both must match the method name used in the Invoke calls below.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetSignaturePage", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetSignaturePage(ByVal signaturePageId As Integer) As String
            ' The Integer id is boxed into a one-element array and serialized as the text of a
            ' single child element, so an id of 42 is sent as 42 inside the GetSignaturePage
            ' wrapper.
            Dim results() As Object = Me.Invoke("GetSignaturePage", New Object() {signaturePageId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The argument array here must list the same values in the same order as the synchronous
        ''' GetSignaturePage. Otherwise the two forms would send different requests.
        ''' </summary>
        Public Function BeginGetSignaturePage(ByVal signaturePageId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSignaturePage", New Object() {signaturePageId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Each BeginGetSignaturePage call should be paired with one call here, even when the
        ''' String result is not needed, so that errors are observed.
        ''' </summary>
        Public Function EndGetSignaturePage(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetSignaturePageAsync(ByVal signaturePageId As Integer)
            Me.GetSignaturePageAsync(signaturePageId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Every GetSignaturePageAsync call funnels into this overload. The other overload only
        ''' supplies Nothing for userState.
        ''' </summary>
        Public Overloads Sub GetSignaturePageAsync(ByVal signaturePageId As Integer, ByVal userState As Object)
            ' The field is shared by all concurrent GetSignaturePageAsync calls on this instance.
            ' That is harmless because the delegate itself holds no per-call state; UserState
            ' separates the calls.
            If (Me.GetSignaturePageOperationCompleted Is Nothing) Then
                Me.GetSignaturePageOperationCompleted = AddressOf Me.OnGetSignaturePageOperationCompleted
            End If
            Me.InvokeAsync("GetSignaturePage", New Object() {signaturePageId}, Me.GetSignaturePageOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per completed GetSignaturePageAsync call and converts the base-class outcome
        ''' into the typed event.
        ''' </summary>
        Private Sub OnGetSignaturePageOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSignaturePageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSignaturePageCompleted(Me, New GetSignaturePageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The four parameters become four child elements of the SaveSignaturePage wrapper, in
        ''' declaration order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveSignaturePage", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveSignaturePage(ByVal signaturePageXml As String, ByVal parentId As String, ByVal isEvent As Boolean, ByVal activityDate As Date) As String
            ' The array is mapped to parameters by position: signaturePageXml at index 0, parentId
            ' at 1, isEvent at 2 and activityDate at 3. Reordering the array without reordering
            ' the signature would misbind values.
            Dim results() As Object = Me.Invoke("SaveSignaturePage", New Object() {signaturePageXml, parentId, isEvent, activityDate})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes the four data parameters first and then callback and asyncState, the shape that
        ''' BeginInvoke expects.
        ''' </summary>
        Public Function BeginSaveSignaturePage(ByVal signaturePageXml As String, ByVal parentId As String, ByVal isEvent As Boolean, ByVal activityDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveSignaturePage", New Object() {signaturePageXml, parentId, isEvent, activityDate}, callback, asyncState)
        End Function
        
        Public Function EndSaveSignaturePage(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveSignaturePageAsync(ByVal signaturePageXml As String, ByVal parentId As String, ByVal isEvent As Boolean, ByVal activityDate As Date)
            Me.SaveSignaturePageAsync(signaturePageXml, parentId, isEvent, activityDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' activityDate is a Date value, so the XML serializer writes it as an xsd:dateTime
        ''' element. isEvent is written as a true or false boolean element.
        ''' </summary>
        Public Overloads Sub SaveSignaturePageAsync(ByVal signaturePageXml As String, ByVal parentId As String, ByVal isEvent As Boolean, ByVal activityDate As Date, ByVal userState As Object)
            ' Lazily binds OnSaveSignaturePageOperationCompleted the first time an event-based
            ' save is started.
            If (Me.SaveSignaturePageOperationCompleted Is Nothing) Then
                Me.SaveSignaturePageOperationCompleted = AddressOf Me.OnSaveSignaturePageOperationCompleted
            End If
            Me.InvokeAsync("SaveSignaturePage", New Object() {signaturePageXml, parentId, isEvent, activityDate}, Me.SaveSignaturePageOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveSignaturePageOperationCompleted(ByVal arg As Object)
            ' As in the other completion routines, with no SaveSignaturePageCompleted subscriber
            ' the server's reply string is dropped.
            If (Not (Me.SaveSignaturePageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveSignaturePageCompleted(Me, New SaveSignaturePageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Read operation that takes a single Integer key and returns the service's String reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetDenial", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetDenial(ByVal denialId As Integer) As String
            ' The Integer denialId is sent as the only child of the GetDenial wrapper element.
            Dim results() As Object = Me.Invoke("GetDenial", New Object() {denialId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Non-blocking counterpart of GetDenial. The request carries the same one-element argument
        ''' array.
        ''' </summary>
        Public Function BeginGetDenial(ByVal denialId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetDenial", New Object() {denialId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the same String that GetDenial would return, or rethrows the call's failure.
        ''' </summary>
        Public Function EndGetDenial(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetDenialAsync(ByVal denialId As Integer)
            Me.GetDenialAsync(denialId, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is passed through to GetDenialCompleted so a handler can tell several
        ''' outstanding GetDenialAsync calls apart.
        ''' </summary>
        Public Overloads Sub GetDenialAsync(ByVal denialId As Integer, ByVal userState As Object)
            If (Me.GetDenialOperationCompleted Is Nothing) Then
                Me.GetDenialOperationCompleted = AddressOf Me.OnGetDenialOperationCompleted
            End If
            Me.InvokeAsync("GetDenial", New Object() {denialId}, Me.GetDenialOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion routine for GetDenialAsync. It forwards the base-class outcome to
        ''' GetDenialCompleted.
        ''' </summary>
        Private Sub OnGetDenialOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDenialCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDenialCompleted(Me, New GetDenialCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SaveDenial sends five values. Its wrapper element therefore holds five children in the
        ''' order the parameters are declared.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveDenial", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveDenial(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal denialString As String, ByVal isNewApplicant As Boolean) As String
            ' Traced by position, startDate goes at index 0, parentId at 1, isEvent at 2,
            ' denialString at 3 and isNewApplicant at 4. This order must match the signature and
            ' the other two forms below.
            Dim results() As Object = Me.Invoke("SaveDenial", New Object() {startDate, parentId, isEvent, denialString, isNewApplicant})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Carries the same five-value array as SaveDenial, followed by the callback and state used
        ''' for the IAsyncResult pattern.
        ''' </summary>
        Public Function BeginSaveDenial(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal denialString As String, ByVal isNewApplicant As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveDenial", New Object() {startDate, parentId, isEvent, denialString, isNewApplicant}, callback, asyncState)
        End Function
        
        Public Function EndSaveDenial(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveDenialAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal denialString As String, ByVal isNewApplicant As Boolean)
            Me.SaveDenialAsync(startDate, parentId, isEvent, denialString, isNewApplicant, Nothing)
        End Sub
        
        ''' <summary>
        ''' All five data arguments are copied into a new array per call, so changing the caller's
        ''' variables after this returns does not alter the request.
        ''' </summary>
        Public Overloads Sub SaveDenialAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal denialString As String, ByVal isNewApplicant As Boolean, ByVal userState As Object)
            ' The delegate is created on the first event-based SaveDenial and kept for the
            ' lifetime of this proxy instance.
            If (Me.SaveDenialOperationCompleted Is Nothing) Then
                Me.SaveDenialOperationCompleted = AddressOf Me.OnSaveDenialOperationCompleted
            End If
            Me.InvokeAsync("SaveDenial", New Object() {startDate, parentId, isEvent, denialString, isNewApplicant}, Me.SaveDenialOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the base-class completion data into SaveDenialCompletedEventArgs for
        ''' SaveDenialCompleted handlers.
        ''' </summary>
        Private Sub OnSaveDenialOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveDenialCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveDenialCompleted(Me, New SaveDenialCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends vendorInfo as a string together with an Integer parentId, the isEvent flag and an
        ''' activity date.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveApplicationWizard", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveApplicationWizard(ByVal vendorInfo As String, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal activityDate As Date) As String
            ' Index order is vendorInfo 0, parentId 1, isEvent 2 and activityDate 3, matching the
            ' declared parameters.
            Dim results() As Object = Me.Invoke("SaveApplicationWizard", New Object() {vendorInfo, parentId, isEvent, activityDate})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveApplicationWizard(ByVal vendorInfo As String, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal activityDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveApplicationWizard", New Object() {vendorInfo, parentId, isEvent, activityDate}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The reply is read from index 0 of the results that EndInvoke returns, just as in the
        ''' blocking form.
        ''' </summary>
        Public Function EndSaveApplicationWizard(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveApplicationWizardAsync(ByVal vendorInfo As String, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal activityDate As Date)
            Me.SaveApplicationWizardAsync(vendorInfo, parentId, isEvent, activityDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same four arguments as SaveApplicationWizard. The outcome arrives through
        ''' SaveApplicationWizardCompleted instead of a return value.
        ''' </summary>
        Public Overloads Sub SaveApplicationWizardAsync(ByVal vendorInfo As String, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal activityDate As Date, ByVal userState As Object)
            If (Me.SaveApplicationWizardOperationCompleted Is Nothing) Then
                Me.SaveApplicationWizardOperationCompleted = AddressOf Me.OnSaveApplicationWizardOperationCompleted
            End If
            Me.InvokeAsync("SaveApplicationWizard", New Object() {vendorInfo, parentId, isEvent, activityDate}, Me.SaveApplicationWizardOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion routine for SaveApplicationWizardAsync. It converts the base-class outcome
        ''' into the typed event and skips the work when no handler is attached.
        ''' </summary>
        Private Sub OnSaveApplicationWizardOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveApplicationWizardCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveApplicationWizardCompleted(Me, New SaveApplicationWizardCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Read operation keyed by an Integer hearingId.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetHearing", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetHearing(ByVal hearingId As Integer) As String
            ' A single boxed Integer forms the whole request body inside the GetHearing wrapper.
            Dim results() As Object = Me.Invoke("GetHearing", New Object() {hearingId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Non-blocking form of GetHearing, built on the same argument array.
        ''' </summary>
        Public Function BeginGetHearing(ByVal hearingId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetHearing", New Object() {hearingId}, callback, asyncState)
        End Function
        
        Public Function EndGetHearing(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetHearingAsync(ByVal hearingId As Integer)
            Me.GetHearingAsync(hearingId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts GetHearing in the event-based form. The handler receives userState back
        ''' unchanged.
        ''' </summary>
        Public Overloads Sub GetHearingAsync(ByVal hearingId As Integer, ByVal userState As Object)
            If (Me.GetHearingOperationCompleted Is Nothing) Then
                Me.GetHearingOperationCompleted = AddressOf Me.OnGetHearingOperationCompleted
            End If
            Me.InvokeAsync("GetHearing", New Object() {hearingId}, Me.GetHearingOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion routine for GetHearingAsync. It forwards results to GetHearingCompleted
        ''' handlers.
        ''' </summary>
        Private Sub OnGetHearingOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetHearingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetHearingCompleted(Me, New GetHearingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike SaveHearingFollowup, this operation takes no parentId or isEvent flag, only a
        ''' start date, a description string and the hearing string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveHearingEvent", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveHearingEvent(ByVal startDate As Date, ByVal description As String, ByVal hearing As String) As String
            ' Positions are startDate 0, description 1 and hearing 2, matching the signature.
            Dim results() As Object = Me.Invoke("SaveHearingEvent", New Object() {startDate, description, hearing})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The three data arguments come before callback and asyncState, the same as in the
        ''' synchronous form.
        ''' </summary>
        Public Function BeginSaveHearingEvent(ByVal startDate As Date, ByVal description As String, ByVal hearing As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveHearingEvent", New Object() {startDate, description, hearing}, callback, asyncState)
        End Function
        
        Public Function EndSaveHearingEvent(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveHearingEventAsync(ByVal startDate As Date, ByVal description As String, ByVal hearing As String)
            Me.SaveHearingEventAsync(startDate, description, hearing, Nothing)
        End Sub
        
        ''' <summary>
        ''' Passes the three values, the completion delegate and userState to InvokeAsync, which
        ''' returns before the request completes.
        ''' </summary>
        Public Overloads Sub SaveHearingEventAsync(ByVal startDate As Date, ByVal description As String, ByVal hearing As String, ByVal userState As Object)
            If (Me.SaveHearingEventOperationCompleted Is Nothing) Then
                Me.SaveHearingEventOperationCompleted = AddressOf Me.OnSaveHearingEventOperationCompleted
            End If
            Me.InvokeAsync("SaveHearingEvent", New Object() {startDate, description, hearing}, Me.SaveHearingEventOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion routine for SaveHearingEventAsync. It raises SaveHearingEventCompleted only
        ''' when a handler is attached.
        ''' </summary>
        Private Sub OnSaveHearingEventOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveHearingEventCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveHearingEventCompleted(Me, New SaveHearingEventCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shares its first three parameters with SaveDenial (startDate, Integer parentId, isEvent)
        ''' and adds the hearing string last.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveHearingFollowup", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveHearingFollowup(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal hearing As String) As String
            ' Positions are startDate 0, parentId 1, isEvent 2 and hearing 3.
            Dim results() As Object = Me.Invoke("SaveHearingFollowup", New Object() {startDate, parentId, isEvent, hearing})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveHearingFollowup(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal hearing As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveHearingFollowup", New Object() {startDate, parentId, isEvent, hearing}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pairs with BeginSaveHearingFollowup and returns the server's String reply.
        ''' </summary>
        Public Function EndSaveHearingFollowup(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveHearingFollowupAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal hearing As String)
            Me.SaveHearingFollowupAsync(startDate, parentId, isEvent, hearing, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based form of SaveHearingFollowup. Its results come through
        ''' SaveHearingFollowupCompleted.
        ''' </summary>
        Public Overloads Sub SaveHearingFollowupAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal hearing As String, ByVal userState As Object)
            If (Me.SaveHearingFollowupOperationCompleted Is Nothing) Then
                Me.SaveHearingFollowupOperationCompleted = AddressOf Me.OnSaveHearingFollowupOperationCompleted
            End If
            Me.InvokeAsync("SaveHearingFollowup", New Object() {startDate, parentId, isEvent, hearing}, Me.SaveHearingFollowupOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion routine for SaveHearingFollowupAsync. It forwards Results, Error, Cancelled
        ''' and UserState unchanged.
        ''' </summary>
        Private Sub OnSaveHearingFollowupOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveHearingFollowupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveHearingFollowupCompleted(Me, New SaveHearingFollowupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Read operation keyed by an Integer appealId, following the same single-argument shape as
        ''' GetDenial and GetHearing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetAppeal", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetAppeal(ByVal appealId As Integer) As String
            ' The one-element array is serialized as the only child of the GetAppeal wrapper
            ' element.
            Dim results() As Object = Me.Invoke("GetAppeal", New Object() {appealId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetAppeal(ByVal appealId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAppeal", New Object() {appealId}, callback, asyncState)
        End Function
        
        Public Function EndGetAppeal(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetAppealAsync(ByVal appealId As Integer)
            Me.GetAppealAsync(appealId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Builds the completion delegate on first use, then starts GetAppeal without blocking.
        ''' </summary>
        Public Overloads Sub GetAppealAsync(ByVal appealId As Integer, ByVal userState As Object)
            If (Me.GetAppealOperationCompleted Is Nothing) Then
                Me.GetAppealOperationCompleted = AddressOf Me.OnGetAppealOperationCompleted
            End If
            Me.InvokeAsync("GetAppeal", New Object() {appealId}, Me.GetAppealOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion routine for GetAppealAsync. It forwards the base-class outcome to
        ''' GetAppealCompleted handlers.
        ''' </summary>
        Private Sub OnGetAppealOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAppealCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAppealCompleted(Me, New GetAppealCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The only operation in this file without parameters. The wrapped request element is sent
        ''' with no children.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetApplicationSurveys", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetApplicationSurveys() As String
            ' In Visual Basic the bound given to New Object(-1) is the upper bound, so this
            ' creates a zero-length array. That matches the method's zero parameters, which Invoke
            ' requires.
            Dim results() As Object = Me.Invoke("GetApplicationSurveys", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetApplicationSurveys(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Also passes a zero-length argument array, so the Begin form sends the same empty
            ' request as the blocking call.
            Return Me.BeginInvoke("GetApplicationSurveys", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetApplicationSurveys(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' With no data parameters, this overload only forwards Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetApplicationSurveysAsync()
            Me.GetApplicationSurveysAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetApplicationSurveysAsync(ByVal userState As Object)
            ' OnGetApplicationSurveysOperationCompleted is bound once and reused for every later
            ' GetApplicationSurveysAsync call on this instance.
            If (Me.GetApplicationSurveysOperationCompleted Is Nothing) Then
                Me.GetApplicationSurveysOperationCompleted = AddressOf Me.OnGetApplicationSurveysOperationCompleted
            End If
            ' The request carries an empty argument array. The completion delegate and userState
            ' are the only per-call values.
            Me.InvokeAsync("GetApplicationSurveys", New Object(-1) {}, Me.GetApplicationSurveysOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
