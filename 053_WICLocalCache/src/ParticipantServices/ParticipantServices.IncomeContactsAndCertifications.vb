' Sends calls to the ParticipantServices SOAP web service for income contacts, certifications,
' possible children and mothers, children, food categories, members and anthrop contacts, routing
' each request by operation name through the inherited SoapHttpClientProtocol machinery. Most
' operations appear in three forms that pass the same name string: a blocking method over Invoke,
' a Begin/End pair over BeginInvoke and EndInvoke, and Async overloads over InvokeAsync that
' finish by raising a Completed event. Every result is a String taken from element 0 of the object
' array the base class returns. On the Async path, each operation has its own callback field,
' created on first use and then reused, and a private handler that turns the base class's
' completion arguments into that operation's event arguments.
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
        
        '''<remarks/>
        Public Function EndGetIncomeContactByDate(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke blocks until the call started by the matching Begin method has finished,
            ' then rethrows any transport error or SOAP fault from that call here rather than in
            ' the callback; pass the IAsyncResult that the Begin call returned.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' In the wrapped literal style the return value comes first in the array, followed by
            ' any out values; this operation has none, so index 0 is the whole reply, and it is
            ' Nothing if the response carried no value.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetIncomeContactByDateAsync(ByVal stateWicId As String, ByVal screenDate As Date)
            ' Forwards with Nothing as the user state, so the completion event's UserState is
            ' Nothing and overlapping requests of this kind cannot be told apart through it.
            Me.GetIncomeContactByDateAsync(stateWicId, screenDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetIncomeContactByDateAsync(ByVal stateWicId As String, ByVal screenDate As Date, ByVal userState As Object)
            ' The callback delegate is built only on the first asynchronous call on this instance;
            ' later calls reuse the delegate already stored in the field.
            If (Me.GetIncomeContactByDateOperationCompleted Is Nothing) Then
                ' This field routes completion to the private handler below, which is the only
                ' place GetIncomeContactByDateCompleted is raised.
                Me.GetIncomeContactByDateOperationCompleted = AddressOf Me.OnGetIncomeContactByDateOperationCompleted
            End If
            ' The argument array is positional: stateWicId then screenDate must line up with the
            ' parameters of the attributed method of this name, because the base class pairs
            ' values with that method's SOAP parameter metadata. InvokeAsync returns at once, and
            ' the callback is posted to the synchronization context captured at this call, which
            ' is typically the caller's UI thread.
            Me.InvokeAsync("GetIncomeContactByDate", New Object() {stateWicId, screenDate}, Me.GetIncomeContactByDateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' InvokeAsync hands an InvokeCompletedEventArgs to the callback field as a plain Object,
        ''' and the cast below relies on that.
        ''' </summary>
        Private Sub OnGetIncomeContactByDateOperationCompleted(ByVal arg As Object)
            ' GetIncomeContactByDateCompletedEvent is the hidden delegate field Visual Basic
            ' creates for the event. Testing it skips building event arguments when no handler is
            ' attached, although RaiseEvent would also do nothing in that case.
            If (Not (Me.GetIncomeContactByDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are carried over unchanged, so handlers
                ' should check Error and Cancelled before they read any result.
                RaiseEvent GetIncomeContactByDateCompleted(Me, New GetIncomeContactByDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveIncomeContact", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function SaveIncomeContact(ByVal incomeContact As String, ByVal isInvokedFromCGS as Boolean) As String
            ' The name must equal this method's own name so the base class finds the
            ' SoapDocumentMethod attribute above and uses its action, namespaces, literal use and
            ' wrapped style. A SOAP fault from the server surfaces here as a SoapException. The
            ' Boolean goes out as an xsd:boolean element after the incomeContact string.
            Dim results() As Object = Me.Invoke("SaveIncomeContact", New Object() {incomeContact, isInvokedFromCGS})
            ' The server's reply string is returned as sent; this method neither parses nor checks
            ' it.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveIncomeContact(ByVal incomeContact As String, ByVal isInvokedFromCGS As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking and returns the IAsyncResult that
            ' EndSaveIncomeContact needs. Unlike the Async overloads, the callback given here is
            ' not marshalled to the caller's synchronization context.
            Return Me.BeginInvoke("SaveIncomeContact", New Object() {incomeContact, isInvokedFromCGS}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveIncomeContact(ByVal asyncResult As System.IAsyncResult) As String
            ' Each BeginSaveIncomeContact should be paired with one call here, because this is
            ' where the response string and any fault become visible.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveIncomeContactAsync(ByVal incomeContact As String, ByVal isInvokedFromCGS As Boolean)
            ' Even without a user state, isInvokedFromCGS must still be supplied, because the
            ' service operation takes both values.
            Me.SaveIncomeContactAsync(incomeContact, isInvokedFromCGS, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveIncomeContactAsync(ByVal incomeContact As String, ByVal isInvokedFromCGS As Boolean, ByVal userState As Object)
            ' SaveIncomeContact keeps its own callback field so that its completion reaches only
            ' SaveIncomeContactCompleted and not another operation's event.
            If (Me.SaveIncomeContactOperationCompleted Is Nothing) Then
                Me.SaveIncomeContactOperationCompleted = AddressOf Me.OnSaveIncomeContactOperationCompleted
            End If
            ' Example: SaveIncomeContactAsync(payload, True, token) sends the two values in that
            ' order and later raises SaveIncomeContactCompleted with UserState equal to token. A
            ' distinct userState per call also lets CancelAsync(userState) target one outstanding
            ' request.
            Me.InvokeAsync("SaveIncomeContact", New Object() {incomeContact, isInvokedFromCGS}, Me.SaveIncomeContactOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveIncomeContactOperationCompleted(ByVal arg As Object)
            ' Event arguments are built only when something has subscribed to
            ' SaveIncomeContactCompleted.
            If (Not (Me.SaveIncomeContactCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers run where the callback was posted, so code on a UI thread can update
                ' controls directly; they should read Error before the result.
                RaiseEvent SaveIncomeContactCompleted(Me, New SaveIncomeContactCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/CreateIncomeContact", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function CreateIncomeContact(ByVal stateWicId As String) As String
            ' Only stateWicId is sent, and whatever the service returns for the created contact
            ' comes back as a string, unchanged.
            Dim results() As Object = Me.Invoke("CreateIncomeContact", New Object() {stateWicId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginCreateIncomeContact(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The asyncState given here comes back as IAsyncResult.AsyncState, which is how the
            ' callback can recover its own context.
            Return Me.BeginInvoke("CreateIncomeContact", New Object() {stateWicId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCreateIncomeContact(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A call that failed on the server has already thrown from EndInvoke by this point, so
            ' reaching this line means a response was read.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CreateIncomeContactAsync(ByVal stateWicId As String)
            ' With Nothing as the user state, overlapping creates cannot be told apart in the
            ' completion event or cancelled one by one.
            Me.CreateIncomeContactAsync(stateWicId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CreateIncomeContactAsync(ByVal stateWicId As String, ByVal userState As Object)
            ' The create callback is created lazily, like the other Async callbacks, and it stays
            ' attached to this proxy instance for its lifetime.
            If (Me.CreateIncomeContactOperationCompleted Is Nothing) Then
                Me.CreateIncomeContactOperationCompleted = AddressOf Me.OnCreateIncomeContactOperationCompleted
            End If
            ' The single-element array holds stateWicId; an empty or Nothing id is sent as given,
            ' with no check on this side.
            Me.InvokeAsync("CreateIncomeContact", New Object() {stateWicId}, Me.CreateIncomeContactOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateIncomeContactOperationCompleted(ByVal arg As Object)
            ' The check reads the event's hidden backing field, so with no subscriber the
            ' completion is dropped after the request has run.
            If (Not (Me.CreateIncomeContactCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState is the object passed to CreateIncomeContactAsync, which lets a handler
                ' match the reply to its request.
                RaiseEvent CreateIncomeContactCompleted(Me, New CreateIncomeContactCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/CreatePseudoCertification", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function CreatePseudoCertification(ByVal certificationId As String, ByVal wicCategoryCode As String, ByVal stateWicId As String, ByVal dateOfBirth As Date) As String
            ' Four positional values in this order: certificationId, wicCategoryCode, stateWicId,
            ' dateOfBirth. Swapping the two leading strings would still compile, but each value
            ' would be sent under the other element's name. dateOfBirth goes out as an
            ' xsd:dateTime, so its time part is sent too.
            Dim results() As Object = Me.Invoke("CreatePseudoCertification", New Object() {certificationId, wicCategoryCode, stateWicId, dateOfBirth})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginCreatePseudoCertification(ByVal certificationId As String, ByVal wicCategoryCode As String, ByVal stateWicId As String, ByVal dateOfBirth As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form passes the same four values in the same order, so it shares the SOAP
            ' action and element layout of the blocking method.
            Return Me.BeginInvoke("CreatePseudoCertification", New Object() {certificationId, wicCategoryCode, stateWicId, dateOfBirth}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCreatePseudoCertification(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The string returned for the pseudo certification is passed straight back to the
            ' caller of EndCreatePseudoCertification.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CreatePseudoCertificationAsync(ByVal certificationId As String, ByVal wicCategoryCode As String, ByVal stateWicId As String, ByVal dateOfBirth As Date)
            ' Overload for callers that need no state: it passes the four values on with Nothing
            ' as userState.
            Me.CreatePseudoCertificationAsync(certificationId, wicCategoryCode, stateWicId, dateOfBirth, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CreatePseudoCertificationAsync(ByVal certificationId As String, ByVal wicCategoryCode As String, ByVal stateWicId As String, ByVal dateOfBirth As Date, ByVal userState As Object)
            If (Me.CreatePseudoCertificationOperationCompleted Is Nothing) Then
                Me.CreatePseudoCertificationOperationCompleted = AddressOf Me.OnCreatePseudoCertificationOperationCompleted
            End If
            ' Example: CreatePseudoCertificationAsync(id, code, wicId, dob, tag) posts {id, code,
            ' wicId, dob}, and later raises CreatePseudoCertificationCompleted with UserState
            ' equal to tag.
            Me.InvokeAsync("CreatePseudoCertification", New Object() {certificationId, wicCategoryCode, stateWicId, dateOfBirth}, Me.CreatePseudoCertificationOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreatePseudoCertificationOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreatePseudoCertificationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' All four completion values from the base class are copied into the operation's
                ' own event arguments without change.
                RaiseEvent CreatePseudoCertificationCompleted(Me, New CreatePseudoCertificationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetPossibleChildren", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetPossibleChildren(ByVal deliveryDate As Date) As String
            ' deliveryDate is the only input; a Date holding just a day is sent as midnight of
            ' that day, since the whole value goes out as an xsd:dateTime.
            Dim results() As Object = Me.Invoke("GetPossibleChildren", New Object() {deliveryDate})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetPossibleChildren(ByVal deliveryDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form for possible children sends the same single date.
            Return Me.BeginInvoke("GetPossibleChildren", New Object() {deliveryDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetPossibleChildren(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The string reply of GetPossibleChildren is returned as it arrived, with no parsing
            ' on this side.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetPossibleChildrenAsync(ByVal deliveryDate As Date)
            ' Forwards deliveryDate with no user state.
            Me.GetPossibleChildrenAsync(deliveryDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetPossibleChildrenAsync(ByVal deliveryDate As Date, ByVal userState As Object)
            If (Me.GetPossibleChildrenOperationCompleted Is Nothing) Then
                Me.GetPossibleChildrenOperationCompleted = AddressOf Me.OnGetPossibleChildrenOperationCompleted
            End If
            ' A Date is a value type, so the array boxes a copy of deliveryDate; changing the
            ' caller's variable after this line does not alter the request.
            Me.InvokeAsync("GetPossibleChildren", New Object() {deliveryDate}, Me.GetPossibleChildrenOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPossibleChildrenOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPossibleChildrenCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers of GetPossibleChildrenCompleted get the result only through the event
                ' arguments; nothing is stored on the proxy.
                RaiseEvent GetPossibleChildrenCompleted(Me, New GetPossibleChildrenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetPossibleMothers", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetPossibleMothers(ByVal dateOfBirth As Date) As String
            ' Same pattern as GetPossibleChildren, keyed on a birth date instead of a delivery
            ' date, with its time part included in the xsd:dateTime.
            Dim results() As Object = Me.Invoke("GetPossibleMothers", New Object() {dateOfBirth})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetPossibleMothers(ByVal dateOfBirth As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The asyncState here is independent of the userState used by GetPossibleMothersAsync;
            ' the two asynchronous styles do not share state.
            Return Me.BeginInvoke("GetPossibleMothers", New Object() {dateOfBirth}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetPossibleMothers(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' If the server returned no value, the function yields Nothing, so callers should
            ' handle that before parsing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetPossibleMothersAsync(ByVal dateOfBirth As Date)
            ' Passes Nothing as userState, so the completion event cannot be matched to a specific
            ' call.
            Me.GetPossibleMothersAsync(dateOfBirth, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetPossibleMothersAsync(ByVal dateOfBirth As Date, ByVal userState As Object)
            If (Me.GetPossibleMothersOperationCompleted Is Nothing) Then
                Me.GetPossibleMothersOperationCompleted = AddressOf Me.OnGetPossibleMothersOperationCompleted
            End If
            ' The callback field is set by the preceding check, so this call always has a handler
            ' to post completion to.
            Me.InvokeAsync("GetPossibleMothers", New Object() {dateOfBirth}, Me.GetPossibleMothersOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPossibleMothersOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPossibleMothersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised on the captured context; the event fires once for each
                ' GetPossibleMothersAsync call that reaches completion.
                RaiseEvent GetPossibleMothersCompleted(Me, New GetPossibleMothersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveCertification", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function SaveCertification(ByVal certification As String) As String
            ' The whole certification travels as a single string parameter; its content is passed
            ' through here without checks.
            Dim results() As Object = Me.Invoke("SaveCertification", New Object() {certification})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveCertification(ByVal certification As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BeginSaveCertification returns before the server has stored anything; completion is
            ' known only through EndSaveCertification.
            Return Me.BeginInvoke("SaveCertification", New Object() {certification}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveCertification(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A fault raised while saving surfaces from EndInvoke on the line above, not from this
            ' cast.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveCertificationAsync(ByVal certification As String)
            ' The short overload is for callers that track only one outstanding certification
            ' save.
            Me.SaveCertificationAsync(certification, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveCertificationAsync(ByVal certification As String, ByVal userState As Object)
            If (Me.SaveCertificationOperationCompleted Is Nothing) Then
                Me.SaveCertificationOperationCompleted = AddressOf Me.OnSaveCertificationOperationCompleted
            End If
            ' The SaveCertification name string must match the attributed method's name exactly,
            ' or the base class cannot find the SOAP metadata to build the request.
            Me.InvokeAsync("SaveCertification", New Object() {certification}, Me.SaveCertificationOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveCertificationOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveCertificationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Error, Cancelled and result values reach subscribers through
                ' SaveCertificationCompletedEventArgs.
                RaiseEvent SaveCertificationCompleted(Me, New SaveCertificationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetChild", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetChild(ByVal stateWicId As String) As String
            ' Looks up by stateWicId alone; the reply string is whatever the service returns for
            ' that id, including Nothing if the response had no value.
            Dim results() As Object = Me.Invoke("GetChild", New Object() {stateWicId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetChild(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts GetChild without blocking; the same stateWicId rules apply as for the
            ' blocking call.
            Return Me.BeginInvoke("GetChild", New Object() {stateWicId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetChild(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Call once for each BeginGetChild, passing the IAsyncResult that call returned.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetChildAsync(ByVal stateWicId As String)
            ' No user state is kept, so handlers that need the requested id must hold onto it
            ' themselves.
            Me.GetChildAsync(stateWicId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetChildAsync(ByVal stateWicId As String, ByVal userState As Object)
            If (Me.GetChildOperationCompleted Is Nothing) Then
                Me.GetChildOperationCompleted = AddressOf Me.OnGetChildOperationCompleted
            End If
            ' As with the other lookups, the array holds one value, in the position of the
            ' stateWicId parameter.
            Me.InvokeAsync("GetChild", New Object() {stateWicId}, Me.GetChildOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetChildOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetChildCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' GetChildCompleted carries the base class's results and error unchanged.
                RaiseEvent GetChildCompleted(Me, New GetChildCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetFoodCateGories", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetFoodCateGories(ByVal ageCategoryId As Integer) As String
            ' The mixed casing of GetFoodCateGories has to be kept as it is: the SOAP action and
            ' request element carry this exact spelling, and XML names are case-sensitive.
            ' ageCategoryId is sent as an xsd:int, and any Integer value, including zero or a
            ' negative one, goes through unchecked.
            Dim results() As Object = Me.Invoke("GetFoodCateGories", New Object() {ageCategoryId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFoodCateGories(ByVal ageCategoryId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The boxed ageCategoryId is the only argument the Begin form sends.
            Return Me.BeginInvoke("GetFoodCateGories", New Object() {ageCategoryId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFoodCateGories(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The food category data comes back as one string for the caller to interpret.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFoodCateGoriesAsync(ByVal ageCategoryId As Integer)
            ' Example: GetFoodCateGoriesAsync(3) forwards to the two-argument overload with
            ' userState Nothing and sends {3}.
            Me.GetFoodCateGoriesAsync(ageCategoryId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFoodCateGoriesAsync(ByVal ageCategoryId As Integer, ByVal userState As Object)
            If (Me.GetFoodCateGoriesOperationCompleted Is Nothing) Then
                Me.GetFoodCateGoriesOperationCompleted = AddressOf Me.OnGetFoodCateGoriesOperationCompleted
            End If
            ' The Integer is boxed into the Object array, and the base class serializes it
            ' according to the parameter type of the attributed method.
            Me.InvokeAsync("GetFoodCateGories", New Object() {ageCategoryId}, Me.GetFoodCateGoriesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFoodCateGoriesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFoodCateGoriesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers to GetFoodCateGoriesCompleted receive the same reply string that the
                ' blocking call would return.
                RaiseEvent GetFoodCateGoriesCompleted(Me, New GetFoodCateGoriesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveMember", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function SaveMember(ByVal member As String) As String
            ' One member travels as a single string; the reply string is returned unchanged.
            Dim results() As Object = Me.Invoke("SaveMember", New Object() {member})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveMember(ByVal member As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of SaveMember: the asyncState comes back on the IAsyncResult for the
            ' callback to use.
            Return Me.BeginInvoke("SaveMember", New Object() {member}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveMember(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Errors from saving the member appear from EndInvoke, before this cast runs.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveMemberAsync(ByVal member As String)
            ' Forwards the member with Nothing as the user state.
            Me.SaveMemberAsync(member, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveMemberAsync(ByVal member As String, ByVal userState As Object)
            If (Me.SaveMemberOperationCompleted Is Nothing) Then
                Me.SaveMemberOperationCompleted = AddressOf Me.OnSaveMemberOperationCompleted
            End If
            ' Like every Async call here, this one returns before the server responds; the member
            ' is saved only if SaveMemberCompleted reports no Error.
            Me.InvokeAsync("SaveMember", New Object() {member}, Me.SaveMemberOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveMemberOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveMemberCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' SaveMemberCompleted is raised only when at least one handler is attached.
                RaiseEvent SaveMemberCompleted(Me, New SaveMemberCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveMembers", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function SaveMembers() As String
            ' New Object(-1) {} is an empty array, because Visual Basic reads -1 as the upper
            ' bound and so allocates zero elements. The wrapped request element is therefore sent
            ' with no child parameters.
            Dim results() As Object = Me.Invoke("SaveMembers", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveMembers(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form of SaveMembers also sends the empty argument array, matching an
            ' operation that takes no parameters.
            Return Me.BeginInvoke("SaveMembers", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveMembers(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The string the service returns for SaveMembers is passed back as it arrived.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveMembersAsync()
            ' With no input values, the only thing this overload supplies is Nothing as the user
            ' state.
            Me.SaveMembersAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveMembersAsync(ByVal userState As Object)
            If (Me.SaveMembersOperationCompleted Is Nothing) Then
                Me.SaveMembersOperationCompleted = AddressOf Me.OnSaveMembersOperationCompleted
            End If
            ' The empty argument array is sent here too, and completion goes through the lazily
            ' created SaveMembers callback.
            Me.InvokeAsync("SaveMembers", New Object(-1) {}, Me.SaveMembersOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveMembersOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveMembersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers get Results, Error, Cancelled and UserState from the base class,
                ' wrapped in SaveMembersCompletedEventArgs.
                RaiseEvent SaveMembersCompleted(Me, New SaveMembersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveAnthropContact", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function SaveAnthropContact(ByVal anthropContact As String) As String
            ' The anthrop contact travels as one string under the operation's own SOAP action.
            Dim results() As Object = Me.Invoke("SaveAnthropContact", New Object() {anthropContact})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveAnthropContact(ByVal anthropContact As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of SaveAnthropContact; pair it with EndSaveAnthropContact.
            Return Me.BeginInvoke("SaveAnthropContact", New Object() {anthropContact}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveAnthropContact(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A missing reply value becomes Nothing here, and a fault has already been thrown by
            ' EndInvoke.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveAnthropContactAsync(ByVal anthropContact As String)
            ' Forwards the contact with Nothing as the user state to the overload that carries a
            ' user state.
            Me.SaveAnthropContactAsync(anthropContact, Nothing)
        End Sub
        
    End Class
    
End Namespace
