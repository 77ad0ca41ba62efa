' Calls a remote SOAP web service for participant alerts, health notes, member images and
' certification, all through the base SoapHttpClientProtocol. Each remote operation is exposed
' four ways: a blocking method that calls Invoke, a Begin/End pair built on BeginInvoke and
' EndInvoke, and a pair of event-based Async overloads that call InvokeAsync. The Async path
' shares two pieces of per-operation state with its completion handler: a callback field that is
' created on first use, and a Completed event that the handler raises with a typed args object.
' Every blocking and End method returns element 0 of the result array, cast to String.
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
        ''' Runs when an asynchronous GetRiskFactorReferences call finishes. The base class hands it
        ''' an InvokeCompletedEventArgs typed as Object, and it repackages that into the
        ''' operation-specific args type, so subscribers get the result, error, cancellation flag
        ''' and user state together.
        ''' </summary>
        Private Sub OnGetRiskFactorReferencesOperationCompleted(ByVal arg As Object)
            ' GetRiskFactorReferencesCompletedEvent is the hidden delegate field that Visual Basic
            ' generates for the GetRiskFactorReferencesCompleted event. Testing it first skips
            ' building an args object when nobody has subscribed.
            If (Not (Me.GetRiskFactorReferencesCompletedEvent) Is Nothing) Then
                ' The cast holds because InvokeAsync passes an InvokeCompletedEventArgs to its
                ' completion callback. Any other caller passing a different object would get an
                ' InvalidCastException here.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A failed call does not throw at this point. The exception arrives in
                ' invokeArgs.Error, so subscribers must check Error and Cancelled before they use
                ' the result.
                RaiseEvent GetRiskFactorReferencesCompleted(Me, New GetRiskFactorReferencesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension()> _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/CertifyFromVoc", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CertifyFromVoc(ByVal stateWicId As String, ByVal wicStatusCode As String, ByVal certificationEndDate As Date, ByVal bfAmount As String, ByVal newPregnancy As Boolean, ByVal expectedDeliveryDate As Date, ByVal lmpStartDate As Date, ByVal actualDeliveryDate As Date, ByVal priority As Integer, ByVal OnWICPregnancy As Boolean) As String
            ' Invoke finds the SOAP metadata by the method-name string, so this string must match
            ' the name of this attributed method. The array order must follow the parameter list,
            ' because the wrapped literal request writes one element per parameter in that order.
            ' The call blocks until the reply arrives and throws on a SOAP fault or a transport
            ' error. The Date arguments cannot be Nothing, so an unset date is sent as its default
            ' value rather than left out.
            Dim results() As Object = Me.Invoke("CertifyFromVoc", New Object() {stateWicId, wicStatusCode, certificationEndDate, bfAmount, newPregnancy, expectedDeliveryDate, lmpStartDate, actualDeliveryDate, priority, OnWICPregnancy})
            ' Index 0 holds the operation's return value, and any out parameters would follow it.
            ' A nil return comes back as Nothing, and CType passes Nothing through unchanged.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginCertifyFromVoc(ByVal stateWicId As String, ByVal wicStatusCode As String, ByVal certificationEndDate As Date, ByVal bfAmount As String, ByVal newPregnancy As Boolean, ByVal expectedDeliveryDate As Date, ByVal lmpStartDate As Date, ByVal actualDeliveryDate As Date, ByVal priority As Integer, ByVal OnWICPregnancy As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Reuses the metadata of the blocking CertifyFromVoc by name, so renaming that method
            ' breaks this one too. It returns at once: callback runs when the reply arrives, and
            ' asyncState travels on the returned IAsyncResult.
            Return Me.BeginInvoke("CertifyFromVoc", New Object() {stateWicId, wicStatusCode, certificationEndDate, bfAmount, newPregnancy, expectedDeliveryDate, lmpStartDate, actualDeliveryDate, priority, OnWICPregnancy}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCertifyFromVoc(ByVal asyncResult As System.IAsyncResult) As String
            ' Must receive the IAsyncResult that BeginCertifyFromVoc returned. EndInvoke waits if
            ' the call has not yet finished, and it rethrows here any fault or transport error
            ' from that call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CertifyFromVocAsync(ByVal stateWicId As String, ByVal wicStatusCode As String, ByVal certificationEndDate As Date, ByVal bfAmount As String, ByVal newPregnancy As Boolean, ByVal expectedDeliveryDate As Date, ByVal lmpStartDate As Date, ByVal actualDeliveryDate As Date, ByVal priority As Integer, ByVal OnWICPregnancy As Boolean)
            ' Passing Nothing as userState means the call is not tracked by a key, so CancelAsync
            ' cannot single it out later.
            Me.CertifyFromVocAsync(stateWicId, wicStatusCode, certificationEndDate, bfAmount, newPregnancy, expectedDeliveryDate, lmpStartDate, actualDeliveryDate, priority, OnWICPregnancy, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CertifyFromVocAsync(ByVal stateWicId As String, ByVal wicStatusCode As String, ByVal certificationEndDate As Date, ByVal bfAmount As String, ByVal newPregnancy As Boolean, ByVal expectedDeliveryDate As Date, ByVal lmpStartDate As Date, ByVal actualDeliveryDate As Date, ByVal priority As Integer, ByVal OnWICPregnancy As Boolean, ByVal userState As Object)
            ' The callback delegate is built once, on first use, and kept in this field, so later
            ' calls reuse the same instance instead of creating a new one each time.
            If (Me.CertifyFromVocOperationCompleted Is Nothing) Then
                Me.CertifyFromVocOperationCompleted = AddressOf Me.OnCertifyFromVocOperationCompleted
            End If
            ' Returns immediately. The reply is delivered through
            ' OnCertifyFromVocOperationCompleted, which is posted to the synchronization context
            ' current at this call, for example a forms UI thread. The base class rejects a
            ' non-Nothing userState that another call still pending is already using.
            Me.InvokeAsync("CertifyFromVoc", New Object() {stateWicId, wicStatusCode, certificationEndDate, bfAmount, newPregnancy, expectedDeliveryDate, lmpStartDate, actualDeliveryDate, priority, OnWICPregnancy}, Me.CertifyFromVocOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Same shape as the other completion handlers: it turns the base class's
        ''' InvokeCompletedEventArgs into CertifyFromVocCompletedEventArgs and raises
        ''' CertifyFromVocCompleted.
        ''' </summary>
        Private Sub OnCertifyFromVocOperationCompleted(ByVal arg As Object)
            ' Checks the event's hidden backing field, so no args object is built when there are
            ' no subscribers.
            If (Not (Me.CertifyFromVocCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CertifyFromVocCompleted(Me, New CertifyFromVocCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetHealthNotes", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()> _
        Public Function GetHealthNotes(ByVal stateWicId As String, ByVal noteTypes As String) As String
            ' noteTypes travels as a single string element. Any list or filter format inside it is
            ' interpreted by the service, not by this client.
            Dim results() As Object = Me.Invoke("GetHealthNotes", New Object() {stateWicId, noteTypes})
            ' The reply is one string, and the caller must parse whatever structure it carries.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetHealthNotes(ByVal stateWicId As String, ByVal noteTypes As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array order, stateWicId then noteTypes, must match GetHealthNotes, because the
            ' shared metadata maps each position to an element name.
            Return Me.BeginInvoke("GetHealthNotes", New Object() {stateWicId, noteTypes}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetHealthNotes(ByVal asyncResult As System.IAsyncResult) As String
            ' A failure in the remote call is rethrown here, not in BeginGetHealthNotes.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetHealthNotesAsync(ByVal stateWicId As String, ByVal noteTypes As String)
            ' Forwards with Nothing as userState, so the completed args report Nothing and this
            ' call cannot be cancelled on its own.
            Me.GetHealthNotesAsync(stateWicId, noteTypes, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetHealthNotesAsync(ByVal stateWicId As String, ByVal noteTypes As String, ByVal userState As Object)
            ' Creates the shared callback once. If this field were cleared, the next call would
            ' simply build it again.
            If (Me.GetHealthNotesOperationCompleted Is Nothing) Then
                Me.GetHealthNotesOperationCompleted = AddressOf Me.OnGetHealthNotesOperationCompleted
            End If
            ' Returns at once. The result reaches GetHealthNotesCompleted subscribers through
            ' OnGetHealthNotesOperationCompleted.
            Me.InvokeAsync("GetHealthNotes", New Object() {stateWicId, noteTypes}, Me.GetHealthNotesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for GetHealthNotesAsync. It copies Results, Error, Cancelled and
        ''' UserState unchanged into GetHealthNotesCompletedEventArgs.
        ''' </summary>
        Private Sub OnGetHealthNotesOperationCompleted(ByVal arg As Object)
            ' Raising without subscribers would do nothing anyway; this check only avoids
            ' constructing the args.
            If (Not (Me.GetHealthNotesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetHealthNotesCompleted(Me, New GetHealthNotesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetMemberImage", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()> _
        Public Function GetMemberImage(ByVal stateWicId As String, ByVal addedDate As String) As String
            ' addedDate goes out as a plain string, so its format is whatever the caller supplies.
            ' DeleteMemberImage, by contrast, takes a Date and lets the serializer format it.
            Dim results() As Object = Me.Invoke("GetMemberImage", New Object() {stateWicId, addedDate})
            ' Element 0 of the reply is the string the service returned for this image request, or
            ' Nothing if that element was nil.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMemberImage(ByVal stateWicId As String, ByVal addedDate As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Shares GetMemberImage's attribute metadata by name, so both must keep the same
            ' parameter order.
            Return Me.BeginInvoke("GetMemberImage", New Object() {stateWicId, addedDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMemberImage(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the call completes if it is still running, then returns or rethrows
            ' what the blocking form would have.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMemberImageAsync(ByVal stateWicId As String, ByVal addedDate As String)
            ' Convenience overload that supplies no userState.
            Me.GetMemberImageAsync(stateWicId, addedDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMemberImageAsync(ByVal stateWicId As String, ByVal addedDate As String, ByVal userState As Object)
            ' Builds the callback once, then reuses it for every later GetMemberImageAsync call.
            If (Me.GetMemberImageOperationCompleted Is Nothing) Then
                Me.GetMemberImageOperationCompleted = AddressOf Me.OnGetMemberImageOperationCompleted
            End If
            ' Concurrent calls are allowed. A distinct userState on each is what lets a
            ' GetMemberImageCompleted subscriber tell the replies apart.
            Me.InvokeAsync("GetMemberImage", New Object() {stateWicId, addedDate}, Me.GetMemberImageOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for GetMemberImageAsync. It wraps the base class's args into
        ''' GetMemberImageCompletedEventArgs.
        ''' </summary>
        Private Sub OnGetMemberImageOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMemberImageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers run on the context captured when GetMemberImageAsync was called, not
                ' necessarily on the thread doing the network work.
                RaiseEvent GetMemberImageCompleted(Me, New GetMemberImageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension()> _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetMemberImageItems", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMemberImageItems(ByVal stateWicId As String) As String
            ' Single-parameter operation: the wrapped request holds only the stateWicId element.
            Dim results() As Object = Me.Invoke("GetMemberImageItems", New Object() {stateWicId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMemberImageItems(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The one-element array must keep matching GetMemberImageItems' single parameter.
            Return Me.BeginInvoke("GetMemberImageItems", New Object() {stateWicId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMemberImageItems(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows here any failure from the call that BeginGetMemberImageItems started.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMemberImageItemsAsync(ByVal stateWicId As String)
            ' Supplies Nothing as userState.
            Me.GetMemberImageItemsAsync(stateWicId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMemberImageItemsAsync(ByVal stateWicId As String, ByVal userState As Object)
            ' The callback field is created on first use only.
            If (Me.GetMemberImageItemsOperationCompleted Is Nothing) Then
                Me.GetMemberImageItemsOperationCompleted = AddressOf Me.OnGetMemberImageItemsOperationCompleted
            End If
            Me.InvokeAsync("GetMemberImageItems", New Object() {stateWicId}, Me.GetMemberImageItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for GetMemberImageItemsAsync. It raises GetMemberImageItemsCompleted
        ''' with a typed copy of the base class's args.
        ''' </summary>
        Private Sub OnGetMemberImageItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMemberImageItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMemberImageItemsCompleted(Me, New GetMemberImageItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetHouseholdAlerts", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()> _
        Public Function GetHouseholdAlerts(ByVal householdId As String, ByVal [protected] As Boolean) As String
            ' [protected] is bracketed because Protected is a Visual Basic keyword. The brackets
            ' are not part of the name, so the request element is still named protected.
            Dim results() As Object = Me.Invoke("GetHouseholdAlerts", New Object() {householdId, [protected]})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetHouseholdAlerts(ByVal householdId As String, ByVal [protected] As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Passes householdId and then the flag, in the same order as GetHouseholdAlerts.
            Return Me.BeginInvoke("GetHouseholdAlerts", New Object() {householdId, [protected]}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetHouseholdAlerts(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns element 0 as String, or rethrows the call's failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetHouseholdAlertsAsync(ByVal householdId As String, ByVal [protected] As Boolean)
            ' Forwards the flag unchanged and sets userState to Nothing.
            Me.GetHouseholdAlertsAsync(householdId, [protected], Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetHouseholdAlertsAsync(ByVal householdId As String, ByVal [protected] As Boolean, ByVal userState As Object)
            ' Builds the callback once, on first use.
            If (Me.GetHouseholdAlertsOperationCompleted Is Nothing) Then
                Me.GetHouseholdAlertsOperationCompleted = AddressOf Me.OnGetHouseholdAlertsOperationCompleted
            End If
            ' The Boolean is boxed into the argument array and serialized as an xs:boolean
            ' element.
            Me.InvokeAsync("GetHouseholdAlerts", New Object() {householdId, [protected]}, Me.GetHouseholdAlertsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for GetHouseholdAlertsAsync. It raises GetHouseholdAlertsCompleted
        ''' only when there are subscribers.
        ''' </summary>
        Private Sub OnGetHouseholdAlertsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetHouseholdAlertsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetHouseholdAlertsCompleted(Me, New GetHouseholdAlertsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveAlert", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()> _
        Public Function SaveAlert(ByVal alert As String) As String
            ' The whole alert is passed as one string, so any markup inside it is written into the
            ' request as escaped text rather than as nested elements.
            Dim results() As Object = Me.Invoke("SaveAlert", New Object() {alert})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveAlert(ByVal alert As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the same SaveAlert request without blocking. Pair each call with exactly one
            ' EndSaveAlert.
            Return Me.BeginInvoke("SaveAlert", New Object() {alert}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveAlert(ByVal asyncResult As System.IAsyncResult) As String
            ' The reply string from the save is returned from element 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveAlertAsync(ByVal alert As String)
            ' Supplies Nothing as userState.
            Me.SaveAlertAsync(alert, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveAlertAsync(ByVal alert As String, ByVal userState As Object)
            ' Builds the callback once, on first use.
            If (Me.SaveAlertOperationCompleted Is Nothing) Then
                Me.SaveAlertOperationCompleted = AddressOf Me.OnSaveAlertOperationCompleted
            End If
            Me.InvokeAsync("SaveAlert", New Object() {alert}, Me.SaveAlertOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for SaveAlertAsync. Errors reach subscribers through the Error
        ''' property of SaveAlertCompletedEventArgs.
        ''' </summary>
        Private Sub OnSaveAlertOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveAlertCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveAlertCompleted(Me, New SaveAlertCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension()> _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveMemberImage", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveMemberImage(ByVal MemberImage As String) As String
            ' MemberImage is sent as one string element, so any image content must already be
            ' encoded as text, and the serializer escapes it as such.
            Dim results() As Object = Me.Invoke("SaveMemberImage", New Object() {MemberImage})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveMemberImage(ByVal MemberImage As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of SaveMemberImage. For large payloads this keeps the calling
            ' thread free while the request is sent.
            Return Me.BeginInvoke("SaveMemberImage", New Object() {MemberImage}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveMemberImage(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for and returns the save reply, or rethrows the call's failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveMemberImageAsync(ByVal MemberImage As String)
            ' Supplies Nothing as userState.
            Me.SaveMemberImageAsync(MemberImage, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveMemberImageAsync(ByVal MemberImage As String, ByVal userState As Object)
            ' Builds the callback once, on first use.
            If (Me.SaveMemberImageOperationCompleted Is Nothing) Then
                Me.SaveMemberImageOperationCompleted = AddressOf Me.OnSaveMemberImageOperationCompleted
            End If
            Me.InvokeAsync("SaveMemberImage", New Object() {MemberImage}, Me.SaveMemberImageOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for SaveMemberImageAsync. It raises SaveMemberImageCompleted with the
        ''' repackaged args.
        ''' </summary>
        Private Sub OnSaveMemberImageOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveMemberImageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveMemberImageCompleted(Me, New SaveMemberImageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension()> _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveHealthNote", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveHealthNote(ByVal healthNoteXml As String) As String
            ' healthNoteXml is sent as a string value, not embedded as XML, so its angle brackets
            ' are escaped on the wire and the service receives the original text.
            Dim results() As Object = Me.Invoke("SaveHealthNote", New Object() {healthNoteXml})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveHealthNote(ByVal healthNoteXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking counterpart of SaveHealthNote, using the same metadata and argument
            ' order.
            Return Me.BeginInvoke("SaveHealthNote", New Object() {healthNoteXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveHealthNote(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows here any error from the call that BeginSaveHealthNote started.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveHealthNoteAsync(ByVal healthNoteXml As String)
            ' Supplies Nothing as userState.
            Me.SaveHealthNoteAsync(healthNoteXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveHealthNoteAsync(ByVal healthNoteXml As String, ByVal userState As Object)
            ' Builds the callback once, on first use.
            If (Me.SaveHealthNoteOperationCompleted Is Nothing) Then
                Me.SaveHealthNoteOperationCompleted = AddressOf Me.OnSaveHealthNoteOperationCompleted
            End If
            Me.InvokeAsync("SaveHealthNote", New Object() {healthNoteXml}, Me.SaveHealthNoteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for SaveHealthNoteAsync. It raises SaveHealthNoteCompleted only when
        ''' there are subscribers.
        ''' </summary>
        Private Sub OnSaveHealthNoteOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveHealthNoteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveHealthNoteCompleted(Me, New SaveHealthNoteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteAlert", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()> _
        Public Function DeleteAlert(ByVal alertId As Integer) As String
            ' alertId is an Integer, so it is sent as an xs:int and cannot be Nothing. A zero is
            ' sent as a real value.
            Dim results() As Object = Me.Invoke("DeleteAlert", New Object() {alertId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteAlert(ByVal alertId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the DeleteAlert request; its result is read through EndDeleteAlert.
            Return Me.BeginInvoke("DeleteAlert", New Object() {alertId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteAlert(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the service's reply string for the delete, or rethrows the call's failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteAlertAsync(ByVal alertId As Integer)
            ' Supplies Nothing as userState.
            Me.DeleteAlertAsync(alertId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteAlertAsync(ByVal alertId As Integer, ByVal userState As Object)
            ' Builds the callback once, on first use.
            If (Me.DeleteAlertOperationCompleted Is Nothing) Then
                Me.DeleteAlertOperationCompleted = AddressOf Me.OnDeleteAlertOperationCompleted
            End If
            Me.InvokeAsync("DeleteAlert", New Object() {alertId}, Me.DeleteAlertOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for DeleteAlertAsync. It raises DeleteAlertCompleted with typed args.
        ''' </summary>
        Private Sub OnDeleteAlertOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteAlertCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteAlertCompleted(Me, New DeleteAlertCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteMemberImage", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()> _
        Public Function DeleteMemberImage(ByVal StateWicId As String, ByVal AddedDate As Date) As String
            ' AddedDate is serialized as an xs:dateTime, time of day included, so two Dates on the
            ' same day but at different times produce different requests.
            Dim results() As Object = Me.Invoke("DeleteMemberImage", New Object() {StateWicId, AddedDate})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteMemberImage(ByVal StateWicId As String, ByVal AddedDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same argument order as DeleteMemberImage: StateWicId first, then AddedDate.
            Return Me.BeginInvoke("DeleteMemberImage", New Object() {StateWicId, AddedDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteMemberImage(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns element 0 as String, or rethrows the failure from the call that
            ' BeginDeleteMemberImage started.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteMemberImageAsync(ByVal StateWicId As String, ByVal AddedDate As Date)
            ' Supplies Nothing as userState.
            Me.DeleteMemberImageAsync(StateWicId, AddedDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteMemberImageAsync(ByVal StateWicId As String, ByVal AddedDate As Date, ByVal userState As Object)
            ' Builds the callback once, on first use.
            If (Me.DeleteMemberImageOperationCompleted Is Nothing) Then
                Me.DeleteMemberImageOperationCompleted = AddressOf Me.OnDeleteMemberImageOperationCompleted
            End If
            ' Returns at once. The outcome reaches DeleteMemberImageCompleted subscribers through
            ' OnDeleteMemberImageOperationCompleted.
            Me.InvokeAsync("DeleteMemberImage", New Object() {StateWicId, AddedDate}, Me.DeleteMemberImageOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for DeleteMemberImageAsync. It repackages the base class's args,
        ''' including any Error, for subscribers.
        ''' </summary>
        Private Sub OnDeleteMemberImageOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteMemberImageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteMemberImageCompleted(Me, New DeleteMemberImageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
