' Client-side proxy for a SOAP web service whose operations read and save action dates, signature
' pages, denials, application wizard data, hearings, appeals and application surveys; every
' operation takes simple values and returns one string. Each operation comes in three calling
' styles, all built on the inherited SoapHttpClientProtocol: a blocking call through Invoke, a
' Begin/End pair through BeginInvoke and EndInvoke, and an event-based call through InvokeAsync
' that ends in a private handler raising a typed Completed event. Arguments travel as an Object
' array in the order of the method's declared parameters, and the first element of the returned
' array is cast to String. The event style shares per-operation delegate fields, filled on first
' use, and the event backing fields the handlers test before raising. An End call must receive the
' IAsyncResult that its matching Begin call returned.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VendorServices
    
    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The action URI and the request and response namespaces in this attribute must match the
        ''' service's contract, because the SOAP message is built from them; Literal use with
        ''' Wrapped style places the parameters as child elements of one element named after the
        ''' operation. The CompressionSoapExtension attribute sits on every web method in this
        ''' class, so a new method should carry it as well.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveActionDates", RequestNamespace _
                    :="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function SaveActionDates(ByVal ActionDates As String) As String
            ' Invoke finds this method's metadata by the name string, so the string must equal the
            ' method name exactly, and the array order must match the declared parameters; a SOAP
            ' fault from the server comes back as a thrown SoapException.
            Dim results() As Object = Me.Invoke("SaveActionDates", New Object() {ActionDates})
            ' Element 0 of the returned array holds the operation's return value; CType yields
            ' Nothing when the response carries no value.
            Return CType(results(0),String)
        End Function
        
        '<remarks/>
        Public Function BeginSaveActionDates(ByVal ActionDates As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The call returns at once; the callback runs when the response arrives, and
            ' asyncState comes back to the caller on the IAsyncResult.
            Return Me.BeginInvoke("SaveActionDates", New Object() {ActionDates}, callback, asyncState)
        End Function
        
        '<remarks/>
        Public Function EndSaveActionDates(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke blocks until the call finishes if it is still running, and any fault or
            ' transport error raised during the call is thrown here rather than in
            ' BeginSaveActionDates.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '<remarks/>
        Public Overloads Sub SaveActionDatesAsync(ByVal ActionDates As String)
            ' Passing Nothing as userState means the caller cannot single out this call later when
            ' several are pending.
            Me.SaveActionDatesAsync(ActionDates, Nothing)
        End Sub
        
        '<remarks/>
        Public Overloads Sub SaveActionDatesAsync(ByVal ActionDates As String, ByVal userState As Object)
            ' The completion delegate is created once per proxy instance and reused by every later
            ' call of this operation, so repeated calls do not allocate a new delegate each time.
            If (Me.SaveActionDatesOperationCompleted Is Nothing) Then
                Me.SaveActionDatesOperationCompleted = AddressOf Me.OnSaveActionDatesOperationCompleted
            End If
            ' InvokeAsync returns immediately; the delegate is posted through the synchronization
            ' context captured at call time, so in a UI application the handler runs on the thread
            ' that started the call.
            Me.InvokeAsync("SaveActionDates", New Object() {ActionDates}, Me.SaveActionDatesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the untyped completion callback into the typed SaveActionDatesCompleted event.
        ''' </summary>
        Private Sub OnSaveActionDatesOperationCompleted(ByVal arg As Object)
            ' SaveActionDatesCompletedEvent is the backing field Visual Basic creates for the
            ' event; it is Nothing while no handler is attached, in which case no event-args
            ' object is built and the result is dropped.
            If (Not (Me.SaveActionDatesCompletedEvent) Is Nothing) Then
                ' The callback delegate passes its argument as Object, so it has to be cast back
                ' to the InvokeCompletedEventArgs that InvokeAsync supplies.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded unchanged, so a failed
                ' call reaches the handler through Error instead of being thrown.
                RaiseEvent SaveActionDatesCompleted(Me, New SaveActionDatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same binding as the other operations; only the action name in the URI differs, and it
        ''' must match the name passed to Invoke below.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetSignaturePage", RequestNamespace _
                    :="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetSignaturePage(ByVal signaturePageId As Integer) As String
            ' The integer id is boxed into the argument array and sent as a single integer element
            ' of the request.
            Dim results() As Object = Me.Invoke("GetSignaturePage", New Object() {signaturePageId})
            ' The page comes back as one string; this proxy passes it on without parsing it.
            Return CType(results(0),String)
        End Function
        
        '<remarks/>
        Public Function BeginGetSignaturePage(ByVal signaturePageId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request as GetSignaturePage without blocking; pair it with
            ' EndGetSignaturePage.
            Return Me.BeginInvoke("GetSignaturePage", New Object() {signaturePageId}, callback, asyncState)
        End Function
        
        '<remarks/>
        Public Function EndGetSignaturePage(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for completion if needed and rethrows any error that occurred during the call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '<remarks/>
        Public Overloads Sub GetSignaturePageAsync(ByVal signaturePageId As Integer)
            ' Delegates to the overload below with no user state.
            Me.GetSignaturePageAsync(signaturePageId, Nothing)
        End Sub
        
        '<remarks/>
        Public Overloads Sub GetSignaturePageAsync(ByVal signaturePageId As Integer, ByVal userState As Object)
            ' Fills the cached completion delegate the first time any GetSignaturePageAsync call
            ' runs on this instance.
            If (Me.GetSignaturePageOperationCompleted Is Nothing) Then
                Me.GetSignaturePageOperationCompleted = AddressOf Me.OnGetSignaturePageOperationCompleted
            End If
            ' A distinct userState per concurrent call lets the GetSignaturePageCompleted handler
            ' tell the responses apart.
            Me.InvokeAsync("GetSignaturePage", New Object() {signaturePageId}, Me.GetSignaturePageOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when an asynchronous GetSignaturePage call finishes, whether it succeeded, failed
        ''' or was cancelled.
        ''' </summary>
        Private Sub OnGetSignaturePageOperationCompleted(ByVal arg As Object)
            ' Skips all work when nothing is subscribed to GetSignaturePageCompleted.
            If (Not (Me.GetSignaturePageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args wrap the raw result array; the handler should check Error and
                ' Cancelled before using the result.
                RaiseEvent GetSignaturePageCompleted(Me, New GetSignaturePageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Binding for the SaveSignaturePage operation; if the server renames or reorders its
        ''' parameters, this attribute and the array in each call below have to change together.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveSignaturePage", RequestNamespace _
                    :="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function SaveSignaturePage(ByVal signaturePageXml As String, ByVal parentId As String, ByVal isEvent As Boolean, ByVal activityDate As Date) As String
            ' Four values are packed in declared order: the XML text, parentId, isEvent and
            ' activityDate; parentId is a String here, while the denial, wizard and
            ' hearing-followup saves send it as an Integer.
            Dim results() As Object = Me.Invoke("SaveSignaturePage", New Object() {signaturePageXml, parentId, isEvent, activityDate})
            ' The server's reply is returned as a string without interpretation.
            Return CType(results(0),String)
        End Function
        
        '<remarks/>
        Public Function BeginSaveSignaturePage(ByVal signaturePageXml As String, ByVal parentId As String, ByVal isEvent As Boolean, ByVal activityDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument array must be identical in content and order to the synchronous call,
            ' since both serialize against the same method metadata.
            Return Me.BeginInvoke("SaveSignaturePage", New Object() {signaturePageXml, parentId, isEvent, activityDate}, callback, asyncState)
        End Function
        
        '<remarks/>
        Public Function EndSaveSignaturePage(ByVal asyncResult As System.IAsyncResult) As String
            ' Must be given the IAsyncResult from BeginSaveSignaturePage; the reply string is
            ' element 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '<remarks/>
        Public Overloads Sub SaveSignaturePageAsync(ByVal signaturePageXml As String, ByVal parentId As String, ByVal isEvent As Boolean, ByVal activityDate As Date)
            ' Forwards to the five-argument overload with Nothing as the user state.
            Me.SaveSignaturePageAsync(signaturePageXml, parentId, isEvent, activityDate, Nothing)
        End Sub
        
        '<remarks/>
        Public Overloads Sub SaveSignaturePageAsync(ByVal signaturePageXml As String, ByVal parentId As String, ByVal isEvent As Boolean, ByVal activityDate As Date, ByVal userState As Object)
            ' Lazy creation of the shared completion delegate for this operation.
            If (Me.SaveSignaturePageOperationCompleted Is Nothing) Then
                Me.SaveSignaturePageOperationCompleted = AddressOf Me.OnSaveSignaturePageOperationCompleted
            End If
            ' The array order here must stay in step with SaveSignaturePage and
            ' BeginSaveSignaturePage.
            Me.InvokeAsync("SaveSignaturePage", New Object() {signaturePageXml, parentId, isEvent, activityDate}, Me.SaveSignaturePageOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the completion callback into the SaveSignaturePageCompleted event.
        ''' </summary>
        Private Sub OnSaveSignaturePageOperationCompleted(ByVal arg As Object)
            ' No handler attached means the result is discarded without raising anything.
            If (Not (Me.SaveSignaturePageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState are passed through as received.
                RaiseEvent SaveSignaturePageCompleted(Me, New SaveSignaturePageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Binding for the GetDenial operation, following the same action-URI pattern as the
        ''' others.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetDenial", RequestNamespace _
                    :="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetDenial(ByVal denialId As Integer) As String
            ' Sends the denial id as the only argument.
            Dim results() As Object = Me.Invoke("GetDenial", New Object() {denialId})
            ' The denial is returned as one string for the caller to interpret.
            Return CType(results(0),String)
        End Function
        
        '<remarks/>
        Public Function BeginGetDenial(ByVal denialId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of GetDenial; the result is collected with EndGetDenial.
            Return Me.BeginInvoke("GetDenial", New Object() {denialId}, callback, asyncState)
        End Function
        
        '<remarks/>
        Public Function EndGetDenial(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any failure from the call and otherwise returns element 0 as a string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '<remarks/>
        Public Overloads Sub GetDenialAsync(ByVal denialId As Integer)
            ' Overload without user state.
            Me.GetDenialAsync(denialId, Nothing)
        End Sub
        
        '<remarks/>
        Public Overloads Sub GetDenialAsync(ByVal denialId As Integer, ByVal userState As Object)
            ' The delegate field is assigned only while it is still Nothing, so all GetDenialAsync
            ' calls share one delegate.
            If (Me.GetDenialOperationCompleted Is Nothing) Then
                Me.GetDenialOperationCompleted = AddressOf Me.OnGetDenialOperationCompleted
            End If
            ' Completion is reported through OnGetDenialOperationCompleted rather than a return
            ' value.
            Me.InvokeAsync("GetDenial", New Object() {denialId}, Me.GetDenialOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetDenialCompleted when a handler exists.
        ''' </summary>
        Private Sub OnGetDenialOperationCompleted(ByVal arg As Object)
            ' Checks the event's backing field so the args object is built only when someone is
            ' listening.
            If (Not (Me.GetDenialCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the raw results so the handler gets the string result along with error and
                ' cancellation status.
                RaiseEvent GetDenialCompleted(Me, New GetDenialCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Binding for the SaveDenial operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveDenial", RequestNamespace _
                    :="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function SaveDenial(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal denialString As String, ByVal isNewApplicant As Boolean) As String
            ' Five values are sent in declared order: startDate, parentId, isEvent, denialString
            ' and isNewApplicant; the Date travels in the XML date-time form that XmlSerializer
            ' produces.
            Dim results() As Object = Me.Invoke("SaveDenial", New Object() {startDate, parentId, isEvent, denialString, isNewApplicant})
            ' The server's reply string is returned unchanged.
            Return CType(results(0),String)
        End Function
        
        '<remarks/>
        Public Function BeginSaveDenial(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal denialString As String, ByVal isNewApplicant As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same five-value array as SaveDenial, followed by the callback and state for the
            ' asynchronous pattern.
            Return Me.BeginInvoke("SaveDenial", New Object() {startDate, parentId, isEvent, denialString, isNewApplicant}, callback, asyncState)
        End Function
        
        '<remarks/>
        Public Function EndSaveDenial(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks if needed, rethrows errors, and returns the reply string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '<remarks/>
        Public Overloads Sub SaveDenialAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal denialString As String, ByVal isNewApplicant As Boolean)
            ' Supplies Nothing as the user state.
            Me.SaveDenialAsync(startDate, parentId, isEvent, denialString, isNewApplicant, Nothing)
        End Sub
        
        '<remarks/>
        Public Overloads Sub SaveDenialAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal denialString As String, ByVal isNewApplicant As Boolean, ByVal userState As Object)
            ' First use on this instance creates the completion delegate; later calls reuse it.
            If (Me.SaveDenialOperationCompleted Is Nothing) Then
                Me.SaveDenialOperationCompleted = AddressOf Me.OnSaveDenialOperationCompleted
            End If
            ' The argument array must match the synchronous and Begin forms in order and count.
            Me.InvokeAsync("SaveDenial", New Object() {startDate, parentId, isEvent, denialString, isNewApplicant}, Me.SaveDenialOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SaveDenialCompleted for a finished asynchronous SaveDenial call.
        ''' </summary>
        Private Sub OnSaveDenialOperationCompleted(ByVal arg As Object)
            ' Without a subscriber the completion is ignored.
            If (Not (Me.SaveDenialCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler receives the raw result, error, cancellation flag and user state in
                ' one typed object.
                RaiseEvent SaveDenialCompleted(Me, New SaveDenialCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Binding for the SaveApplicationWizard operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveApplicationWizard", RequestNamespace _
                    :="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function SaveApplicationWizard(ByVal vendorInfo As String, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal activityDate As Date) As String
            ' Sends vendorInfo as a string together with an integer parentId, the isEvent flag and
            ' activityDate, in that order.
            Dim results() As Object = Me.Invoke("SaveApplicationWizard", New Object() {vendorInfo, parentId, isEvent, activityDate})
            ' Returns the server's reply string.
            Return CType(results(0),String)
        End Function
        
        '<remarks/>
        Public Function BeginSaveApplicationWizard(ByVal vendorInfo As String, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal activityDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous start with the same four values; finish with EndSaveApplicationWizard.
            Return Me.BeginInvoke("SaveApplicationWizard", New Object() {vendorInfo, parentId, isEvent, activityDate}, callback, asyncState)
        End Function
        
        '<remarks/>
        Public Function EndSaveApplicationWizard(ByVal asyncResult As System.IAsyncResult) As String
            ' Any error raised during the call surfaces here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '<remarks/>
        Public Overloads Sub SaveApplicationWizardAsync(ByVal vendorInfo As String, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal activityDate As Date)
            ' Overload that supplies no user state.
            Me.SaveApplicationWizardAsync(vendorInfo, parentId, isEvent, activityDate, Nothing)
        End Sub
        
        '<remarks/>
        Public Overloads Sub SaveApplicationWizardAsync(ByVal vendorInfo As String, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal activityDate As Date, ByVal userState As Object)
            ' Creates the shared completion delegate on the first asynchronous call.
            If (Me.SaveApplicationWizardOperationCompleted Is Nothing) Then
                Me.SaveApplicationWizardOperationCompleted = AddressOf Me.OnSaveApplicationWizardOperationCompleted
            End If
            ' The result is delivered through OnSaveApplicationWizardOperationCompleted on the
            ' captured synchronization context.
            Me.InvokeAsync("SaveApplicationWizard", New Object() {vendorInfo, parentId, isEvent, activityDate}, Me.SaveApplicationWizardOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the completion callback into the SaveApplicationWizardCompleted event.
        ''' </summary>
        Private Sub OnSaveApplicationWizardOperationCompleted(ByVal arg As Object)
            ' Does nothing when no handler is attached.
            If (Not (Me.SaveApplicationWizardCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the results, error, cancellation flag and user state through unchanged.
                RaiseEvent SaveApplicationWizardCompleted(Me, New SaveApplicationWizardCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Binding for the GetHearing operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetHearing", RequestNamespace _
                    :="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetHearing(ByVal hearingId As Integer) As String
            ' The hearing id is the only argument.
            Dim results() As Object = Me.Invoke("GetHearing", New Object() {hearingId})
            ' The hearing comes back as a single string.
            Return CType(results(0),String)
        End Function
        
        '<remarks/>
        Public Function BeginGetHearing(ByVal hearingId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of GetHearing.
            Return Me.BeginInvoke("GetHearing", New Object() {hearingId}, callback, asyncState)
        End Function
        
        '<remarks/>
        Public Function EndGetHearing(ByVal asyncResult As System.IAsyncResult) As String
            ' Collects the result of BeginGetHearing and rethrows any failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '<remarks/>
        Public Overloads Sub GetHearingAsync(ByVal hearingId As Integer)
            ' No user state is attached.
            Me.GetHearingAsync(hearingId, Nothing)
        End Sub
        
        '<remarks/>
        Public Overloads Sub GetHearingAsync(ByVal hearingId As Integer, ByVal userState As Object)
            ' The delegate is created once and kept in its field for later calls.
            If (Me.GetHearingOperationCompleted Is Nothing) Then
                Me.GetHearingOperationCompleted = AddressOf Me.OnGetHearingOperationCompleted
            End If
            ' The caller learns of completion only through the GetHearingCompleted event.
            Me.InvokeAsync("GetHearing", New Object() {hearingId}, Me.GetHearingOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when an asynchronous GetHearing call ends.
        ''' </summary>
        Private Sub OnGetHearingOperationCompleted(ByVal arg As Object)
            ' Only raises the event when a handler is subscribed.
            If (Not (Me.GetHearingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args carry the result string and the call's status to the handler.
                RaiseEvent GetHearingCompleted(Me, New GetHearingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Binding for the SaveHearingEvent operation; unlike the other save operations it takes no
        ''' parentId or isEvent argument.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveHearingEvent", RequestNamespace _
                    :="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function SaveHearingEvent(ByVal startDate As Date, ByVal description As String, ByVal hearing As String) As String
            ' Three values are sent in declared order: startDate, description and the hearing
            ' string.
            Dim results() As Object = Me.Invoke("SaveHearingEvent", New Object() {startDate, description, hearing})
            ' The reply is returned as a string.
            Return CType(results(0),String)
        End Function
        
        '<remarks/>
        Public Function BeginSaveHearingEvent(ByVal startDate As Date, ByVal description As String, ByVal hearing As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same three values as the synchronous call, plus the asynchronous callback and state.
            Return Me.BeginInvoke("SaveHearingEvent", New Object() {startDate, description, hearing}, callback, asyncState)
        End Function
        
        '<remarks/>
        Public Function EndSaveHearingEvent(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until done if necessary, then returns the reply or rethrows the error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '<remarks/>
        Public Overloads Sub SaveHearingEventAsync(ByVal startDate As Date, ByVal description As String, ByVal hearing As String)
            ' Forwards with a Nothing user state.
            Me.SaveHearingEventAsync(startDate, description, hearing, Nothing)
        End Sub
        
        '<remarks/>
        Public Overloads Sub SaveHearingEventAsync(ByVal startDate As Date, ByVal description As String, ByVal hearing As String, ByVal userState As Object)
            ' Lazy creation of the SaveHearingEvent completion delegate.
            If (Me.SaveHearingEventOperationCompleted Is Nothing) Then
                Me.SaveHearingEventOperationCompleted = AddressOf Me.OnSaveHearingEventOperationCompleted
            End If
            ' The array order matches SaveHearingEvent exactly, which the shared method metadata
            ' requires.
            Me.InvokeAsync("SaveHearingEvent", New Object() {startDate, description, hearing}, Me.SaveHearingEventOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SaveHearingEventCompleted for a finished call.
        ''' </summary>
        Private Sub OnSaveHearingEventOperationCompleted(ByVal arg As Object)
            ' Skipped when there are no subscribers.
            If (Not (Me.SaveHearingEventCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the completion data unchanged to the handler.
                RaiseEvent SaveHearingEventCompleted(Me, New SaveHearingEventCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Binding for the SaveHearingFollowup operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveHearingFollowup", RequestNamespace _
                    :="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function SaveHearingFollowup(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal hearing As String) As String
            ' Sends startDate, an integer parentId, the isEvent flag and the hearing string, in
            ' that order.
            Dim results() As Object = Me.Invoke("SaveHearingFollowup", New Object() {startDate, parentId, isEvent, hearing})
            ' Returns the reply string unchanged.
            Return CType(results(0),String)
        End Function
        
        '<remarks/>
        Public Function BeginSaveHearingFollowup(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal hearing As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form with the same four values.
            Return Me.BeginInvoke("SaveHearingFollowup", New Object() {startDate, parentId, isEvent, hearing}, callback, asyncState)
        End Function
        
        '<remarks/>
        Public Function EndSaveHearingFollowup(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns element 0 of the finished call's results, or throws the error the call hit.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '<remarks/>
        Public Overloads Sub SaveHearingFollowupAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal hearing As String)
            ' Overload that passes Nothing as the user state.
            Me.SaveHearingFollowupAsync(startDate, parentId, isEvent, hearing, Nothing)
        End Sub
        
        '<remarks/>
        Public Overloads Sub SaveHearingFollowupAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal hearing As String, ByVal userState As Object)
            ' The completion delegate is built on first use and then reused.
            If (Me.SaveHearingFollowupOperationCompleted Is Nothing) Then
                Me.SaveHearingFollowupOperationCompleted = AddressOf Me.OnSaveHearingFollowupOperationCompleted
            End If
            ' Results arrive through OnSaveHearingFollowupOperationCompleted.
            Me.InvokeAsync("SaveHearingFollowup", New Object() {startDate, parentId, isEvent, hearing}, Me.SaveHearingFollowupOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the callback into the SaveHearingFollowupCompleted event.
        ''' </summary>
        Private Sub OnSaveHearingFollowupOperationCompleted(ByVal arg As Object)
            ' No event args are created when nothing is listening.
            If (Not (Me.SaveHearingFollowupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler sees the same result, error, cancellation and state data that
                ' InvokeAsync reported.
                RaiseEvent SaveHearingFollowupCompleted(Me, New SaveHearingFollowupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Binding for the GetAppeal operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetAppeal", RequestNamespace _
                    :="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetAppeal(ByVal appealId As Integer) As String
            ' Sends the appeal id as the only argument.
            Dim results() As Object = Me.Invoke("GetAppeal", New Object() {appealId})
            ' The appeal is returned as a string.
            Return CType(results(0),String)
        End Function
        
        '<remarks/>
        Public Function BeginGetAppeal(ByVal appealId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous start of GetAppeal; complete it with EndGetAppeal.
            Return Me.BeginInvoke("GetAppeal", New Object() {appealId}, callback, asyncState)
        End Function
        
        '<remarks/>
        Public Function EndGetAppeal(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows failures and otherwise returns the appeal string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '<remarks/>
        Public Overloads Sub GetAppealAsync(ByVal appealId As Integer)
            ' Overload without user state.
            Me.GetAppealAsync(appealId, Nothing)
        End Sub
        
        '<remarks/>
        Public Overloads Sub GetAppealAsync(ByVal appealId As Integer, ByVal userState As Object)
            ' One completion delegate per instance, created when first needed.
            If (Me.GetAppealOperationCompleted Is Nothing) Then
                Me.GetAppealOperationCompleted = AddressOf Me.OnGetAppealOperationCompleted
            End If
            ' Completion is reported through the GetAppealCompleted event.
            Me.InvokeAsync("GetAppeal", New Object() {appealId}, Me.GetAppealOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when an asynchronous GetAppeal call finishes.
        ''' </summary>
        Private Sub OnGetAppealOperationCompleted(ByVal arg As Object)
            ' Only acts when a handler is attached.
            If (Not (Me.GetAppealCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes results and status through to the typed args.
                RaiseEvent GetAppealCompleted(Me, New GetAppealCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Binding for the GetApplicationSurveys operation, which takes no parameters.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetApplicationSurveys", RequestNamespace _
                    :="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetApplicationSurveys() As String
            ' New Object(-1) {} makes a zero-length array; the upper bound of -1 means no
            ' elements, and Invoke still needs a non-null array even when there is nothing to
            ' send.
            Dim results() As Object = Me.Invoke("GetApplicationSurveys", New Object(-1) {})
            ' The surveys come back as one string.
            Return CType(results(0),String)
        End Function
        
        '<remarks/>
        Public Function BeginGetApplicationSurveys(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same empty argument array without blocking.
            Return Me.BeginInvoke("GetApplicationSurveys", New Object(-1) {}, callback, asyncState)
        End Function
        
        '<remarks/>
        Public Function EndGetApplicationSurveys(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the survey string from the finished call or rethrows its error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '<remarks/>
        Public Overloads Sub GetApplicationSurveysAsync()
            ' Forwards with Nothing as the user state.
            Me.GetApplicationSurveysAsync(Nothing)
        End Sub
        
        '<remarks/>
        Public Overloads Sub GetApplicationSurveysAsync(ByVal userState As Object)
            ' Creates the GetApplicationSurveys completion delegate on first use.
            If (Me.GetApplicationSurveysOperationCompleted Is Nothing) Then
                Me.GetApplicationSurveysOperationCompleted = AddressOf Me.OnGetApplicationSurveysOperationCompleted
            End If
            ' An empty argument array, like the synchronous form, with the result delivered
            ' through the cached delegate.
            Me.InvokeAsync("GetApplicationSurveys", New Object(-1) {}, Me.GetApplicationSurveysOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
