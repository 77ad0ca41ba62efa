' Client-side proxy that sends participant, on-site, appointment, transfer-history and group-class
' requests to a SOAP web service and hands back each reply as a string. Each operation follows one
' pattern: a synchronous method with the SOAP action and namespace attributes calls Invoke, a
' Begin/End pair wraps BeginInvoke and EndInvoke, and two Async overloads call InvokeAsync and
' later raise a Completed event through a private callback. All variants of an operation name it
' by the same string, and SoapHttpClientProtocol reads the SOAP attributes from the method of that
' name, so the strings and the synchronous method names must stay in step. Arguments travel as a
' positional object array that must follow the attributed method's parameter order. Replies come
' back as an object array whose first slot is the return value, with ByRef values after it.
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
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveStaffESignature", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveStaffESignature(ByVal StaffESignature As String) As String
            ' Invoke blocks until the reply arrives. It finds this method by the name
            ' "SaveStaffESignature" to read the SOAP action, the literal wrapped style and the
            ' extension attribute above it, then serializes the array elements in order as child
            ' elements of the request wrapper. A SOAP fault or transport failure surfaces here as
            ' an exception, not as a return value.
            Dim results() As Object = Me.Invoke("SaveStaffESignature", New Object() {StaffESignature})
            ' Slot 0 of the result array holds the service's return value. A nil or missing
            ' element comes back as Nothing, and CType passes that through as Nothing rather than
            ' an empty string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveStaffESignature(ByVal StaffESignature As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking and returns at once. The callback runs when
            ' the reply is in, and asyncState comes back through the returned IAsyncResult. This
            ' method needs no SOAP attributes of its own, because the name string points the base
            ' class at SaveStaffESignature's attributes.
            Return Me.BeginInvoke("SaveStaffESignature", New Object() {StaffESignature}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveStaffESignature(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke must receive the IAsyncResult returned by BeginSaveStaffESignature on this
            ' same proxy. It waits if the call is still running and rethrows any error the call
            ' raised, so exceptions appear here and not in the Begin method.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Unpacked the same way as the synchronous form: slot 0 is the returned string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveStaffESignatureAsync(ByVal StaffESignature As String)
            ' Passing Nothing as userState means completion events from overlapping calls cannot
            ' be told apart by their UserState.
            Me.SaveStaffESignatureAsync(StaffESignature, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveStaffESignatureAsync(ByVal StaffESignature As String, ByVal userState As Object)
            ' The completion delegate is built on first use and cached in a field, so every later
            ' call on this proxy reuses one delegate instance.
            If (Me.SaveStaffESignatureOperationCompleted Is Nothing) Then
                Me.SaveStaffESignatureOperationCompleted = AddressOf Me.OnSaveStaffESignatureOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context, so the callback and the
            ' event it raises run on that context, for example a forms UI thread. A non-Nothing
            ' userState also identifies the call to CancelAsync and must be unique among the calls
            ' still pending on this proxy.
            Me.InvokeAsync("SaveStaffESignature", New Object() {StaffESignature}, Me.SaveStaffESignatureOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the InvokeCompletedEventArgs that the base class builds when the asynchronous
        ''' call finishes, whether it succeeded, failed or was cancelled.
        ''' </summary>
        Private Sub OnSaveStaffESignatureOperationCompleted(ByVal arg As Object)
            ' SaveStaffESignatureCompletedEvent is the delegate field behind the
            ' SaveStaffESignatureCompleted event. When no handler is attached, the reply is
            ' dropped, along with any error it carried.
            If (Not (Me.SaveStaffESignatureCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands this callback an InvokeCompletedEventArgs whose Results array
                ' has the same layout as the synchronous reply.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied into the operation's own
                ' event args so handlers can read a typed result.
                RaiseEvent SaveStaffESignatureCompleted(Me, New SaveStaffESignatureCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SearchOnSite", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SearchOnSite(ByVal agencyId As String, ByVal clinicId As String, ByVal stateWicId As String, ByVal householdId As String, ByVal lastName As String, ByVal firstName As String, ByVal middleInitial As String, ByVal dateOfBirth As String, ByVal ssn As String, ByVal panNumber As String, ByVal AuthRepLastName As String, ByVal AuthRepFirstName As String, ByVal AuthRepMiddleInitial As String) As String
            ' The thirteen criteria travel by position: agencyId, clinicId, stateWicId,
            ' householdId, the three name parts, dateOfBirth, ssn, panNumber, then the three
            ' AuthRep name parts. Reordering this array without reordering the parameters would
            ' put values into the wrong request elements. All are strings, so date and number
            ' formats are whatever the caller passes.
            Dim results() As Object = Me.Invoke("SearchOnSite", New Object() {agencyId, clinicId, stateWicId, householdId, lastName, firstName, middleInitial, dateOfBirth, ssn, panNumber, AuthRepLastName, AuthRepFirstName, AuthRepMiddleInitial})
            ' The search result comes back as one string in slot 0, and this proxy does not parse
            ' it.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSearchOnSite(ByVal agencyId As String, ByVal clinicId As String, ByVal stateWicId As String, ByVal householdId As String, ByVal lastName As String, ByVal firstName As String, ByVal middleInitial As String, ByVal dateOfBirth As String, ByVal ssn As String, ByVal panNumber As String, ByVal AuthRepLastName As String, ByVal AuthRepFirstName As String, ByVal AuthRepMiddleInitial As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Takes the same thirteen arguments in the same order as SearchOnSite. The callback
            ' and asyncState stay with BeginInvoke and are not sent to the service.
            Return Me.BeginInvoke("SearchOnSite", New Object() {agencyId, clinicId, stateWicId, householdId, lastName, firstName, middleInitial, dateOfBirth, ssn, panNumber, AuthRepLastName, AuthRepFirstName, AuthRepMiddleInitial}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSearchOnSite(ByVal asyncResult As System.IAsyncResult) As String
            ' Any fault from the search is thrown here, not from BeginSearchOnSite.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SearchOnSiteAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal stateWicId As String, ByVal householdId As String, ByVal lastName As String, ByVal firstName As String, ByVal middleInitial As String, ByVal dateOfBirth As String, ByVal ssn As String, ByVal panNumber As String, ByVal AuthRepLastName As String, ByVal AuthRepFirstName As String, ByVal AuthRepMiddleInitial As String)
            ' Forwards to the overload below with no userState.
            Me.SearchOnSiteAsync(agencyId, clinicId, stateWicId, householdId, lastName, firstName, middleInitial, dateOfBirth, ssn, panNumber, AuthRepLastName, AuthRepFirstName, AuthRepMiddleInitial, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SearchOnSiteAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal stateWicId As String, ByVal householdId As String, ByVal lastName As String, ByVal firstName As String, ByVal middleInitial As String, ByVal dateOfBirth As String, ByVal ssn As String, ByVal panNumber As String, ByVal AuthRepLastName As String, ByVal AuthRepFirstName As String, ByVal AuthRepMiddleInitial As String, ByVal userState As Object)
            ' Lazily created, cached completion delegate, as in the other Async operations of this
            ' class.
            If (Me.SearchOnSiteOperationCompleted Is Nothing) Then
                Me.SearchOnSiteOperationCompleted = AddressOf Me.OnSearchOnSiteOperationCompleted
            End If
            ' This array must keep the same order as the one in SearchOnSite, because both are
            ' serialized against that method's signature.
            Me.InvokeAsync("SearchOnSite", New Object() {agencyId, clinicId, stateWicId, householdId, lastName, firstName, middleInitial, dateOfBirth, ssn, panNumber, AuthRepLastName, AuthRepFirstName, AuthRepMiddleInitial}, Me.SearchOnSiteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs on the context captured by InvokeAsync once the search finishes.
        ''' </summary>
        Private Sub OnSearchOnSiteOperationCompleted(ByVal arg As Object)
            ' Skips the event, and drops the result, when nothing is subscribed to
            ' SearchOnSiteCompleted.
            If (Not (Me.SearchOnSiteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the raw completion data in SearchOnSiteCompletedEventArgs for subscribers.
                RaiseEvent SearchOnSiteCompleted(Me, New SearchOnSiteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SearchDailyAppointments", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SearchDailyAppointments(ByVal agencyId As String, ByVal clinicId As String, ByVal stateWicId As String, ByVal householdId As String, ByVal lastName As String, ByVal firstName As String, ByVal middleInitial As String, ByVal dateOfBirth As String, ByVal ssn As String, ByVal apptDate As String, ByVal panNumber As String, ByVal AuthRepLastName As String, ByVal AuthRepFirstName As String, ByVal AuthRepMiddleInitial As String) As String
            ' Fourteen arguments: the SearchOnSite criteria with apptDate inserted between ssn and
            ' panNumber, so this array differs from SearchOnSite's in positions as well as length.
            ' apptDate is sent as text exactly as given.
            Dim results() As Object = Me.Invoke("SearchDailyAppointments", New Object() {agencyId, clinicId, stateWicId, householdId, lastName, firstName, middleInitial, dateOfBirth, ssn, apptDate, panNumber, AuthRepLastName, AuthRepFirstName, AuthRepMiddleInitial})
            ' Slot 0 carries the appointment search result as a single string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSearchDailyAppointments(ByVal agencyId As String, ByVal clinicId As String, ByVal stateWicId As String, ByVal householdId As String, ByVal lastName As String, ByVal firstName As String, ByVal middleInitial As String, ByVal dateOfBirth As String, ByVal ssn As String, ByVal apptDate As String, ByVal panNumber As String, ByVal AuthRepLastName As String, ByVal AuthRepFirstName As String, ByVal AuthRepMiddleInitial As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' apptDate keeps its slot between ssn and panNumber here as well, ahead of the
            ' callback and state arguments.
            Return Me.BeginInvoke("SearchDailyAppointments", New Object() {agencyId, clinicId, stateWicId, householdId, lastName, firstName, middleInitial, dateOfBirth, ssn, apptDate, panNumber, AuthRepLastName, AuthRepFirstName, AuthRepMiddleInitial}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSearchDailyAppointments(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any failure of the asynchronous appointment search started by
            ' BeginSearchDailyAppointments.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SearchDailyAppointmentsAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal stateWicId As String, ByVal householdId As String, ByVal lastName As String, ByVal firstName As String, ByVal middleInitial As String, ByVal dateOfBirth As String, ByVal ssn As String, ByVal apptDate As String, ByVal panNumber As String, ByVal AuthRepLastName As String, ByVal AuthRepFirstName As String, ByVal AuthRepMiddleInitial As String)
            ' Convenience overload that forwards with a Nothing userState.
            Me.SearchDailyAppointmentsAsync(agencyId, clinicId, stateWicId, householdId, lastName, firstName, middleInitial, dateOfBirth, ssn, apptDate, panNumber, AuthRepLastName, AuthRepFirstName, AuthRepMiddleInitial, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SearchDailyAppointmentsAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal stateWicId As String, ByVal householdId As String, ByVal lastName As String, ByVal firstName As String, ByVal middleInitial As String, ByVal dateOfBirth As String, ByVal ssn As String, ByVal apptDate As String, ByVal panNumber As String, ByVal AuthRepLastName As String, ByVal AuthRepFirstName As String, ByVal AuthRepMiddleInitial As String, ByVal userState As Object)
            ' Same cached-delegate setup as the other Async methods, keyed to this operation's own
            ' field.
            If (Me.SearchDailyAppointmentsOperationCompleted Is Nothing) Then
                Me.SearchDailyAppointmentsOperationCompleted = AddressOf Me.OnSearchDailyAppointmentsOperationCompleted
            End If
            ' Keep this array in step with SearchDailyAppointments, including apptDate's position.
            Me.InvokeAsync("SearchDailyAppointments", New Object() {agencyId, clinicId, stateWicId, householdId, lastName, firstName, middleInitial, dateOfBirth, ssn, apptDate, panNumber, AuthRepLastName, AuthRepFirstName, AuthRepMiddleInitial}, Me.SearchDailyAppointmentsOperationCompleted, userState)
        End Sub
        
        Private Sub OnSearchDailyAppointmentsOperationCompleted(ByVal arg As Object)
            ' The event fires only if a handler is attached to SearchDailyAppointmentsCompleted.
            If (Not (Me.SearchDailyAppointmentsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds the typed event args from the base class's completion data.
                RaiseEvent SearchDailyAppointmentsCompleted(Me, New SearchDailyAppointmentsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SearchStatewide", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SearchStatewide(ByVal agencyId As String, ByVal stateWicId As String, ByVal householdId As String, ByVal lastName As String, ByVal firstName As String, ByVal middleInitial As String, ByVal dateOfBirth As String, ByVal ssn As String, ByVal panNumber As String, ByVal AuthRepLastName As String, ByVal AuthRepFirstName As String, ByVal AuthRepMiddleInitial As String) As String
            ' Twelve arguments: the SearchOnSite criteria without clinicId, so stateWicId moves to
            ' the second slot and every later value shifts up by one.
            Dim results() As Object = Me.Invoke("SearchStatewide", New Object() {agencyId, stateWicId, householdId, lastName, firstName, middleInitial, dateOfBirth, ssn, panNumber, AuthRepLastName, AuthRepFirstName, AuthRepMiddleInitial})
            ' Slot 0 is the statewide search result string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSearchStatewide(ByVal agencyId As String, ByVal stateWicId As String, ByVal householdId As String, ByVal lastName As String, ByVal firstName As String, ByVal middleInitial As String, ByVal dateOfBirth As String, ByVal ssn As String, ByVal panNumber As String, ByVal AuthRepLastName As String, ByVal AuthRepFirstName As String, ByVal AuthRepMiddleInitial As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same twelve-element order as SearchStatewide, with no clinicId.
            Return Me.BeginInvoke("SearchStatewide", New Object() {agencyId, stateWicId, householdId, lastName, firstName, middleInitial, dateOfBirth, ssn, panNumber, AuthRepLastName, AuthRepFirstName, AuthRepMiddleInitial}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSearchStatewide(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for, and rethrows any error from, the call begun by BeginSearchStatewide.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SearchStatewideAsync(ByVal agencyId As String, ByVal stateWicId As String, ByVal householdId As String, ByVal lastName As String, ByVal firstName As String, ByVal middleInitial As String, ByVal dateOfBirth As String, ByVal ssn As String, ByVal panNumber As String, ByVal AuthRepLastName As String, ByVal AuthRepFirstName As String, ByVal AuthRepMiddleInitial As String)
            ' Forwards with no userState.
            Me.SearchStatewideAsync(agencyId, stateWicId, householdId, lastName, firstName, middleInitial, dateOfBirth, ssn, panNumber, AuthRepLastName, AuthRepFirstName, AuthRepMiddleInitial, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SearchStatewideAsync(ByVal agencyId As String, ByVal stateWicId As String, ByVal householdId As String, ByVal lastName As String, ByVal firstName As String, ByVal middleInitial As String, ByVal dateOfBirth As String, ByVal ssn As String, ByVal panNumber As String, ByVal AuthRepLastName As String, ByVal AuthRepFirstName As String, ByVal AuthRepMiddleInitial As String, ByVal userState As Object)
            If (Me.SearchStatewideOperationCompleted Is Nothing) Then
                Me.SearchStatewideOperationCompleted = AddressOf Me.OnSearchStatewideOperationCompleted
            End If
            ' The argument order must match SearchStatewide, whose attributes govern this request.
            Me.InvokeAsync("SearchStatewide", New Object() {agencyId, stateWicId, householdId, lastName, firstName, middleInitial, dateOfBirth, ssn, panNumber, AuthRepLastName, AuthRepFirstName, AuthRepMiddleInitial}, Me.SearchStatewideOperationCompleted, userState)
        End Sub
        
        Private Sub OnSearchStatewideOperationCompleted(ByVal arg As Object)
            ' Without a SearchStatewideCompleted handler, the reply is discarded.
            If (Not (Me.SearchStatewideCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the completion data into SearchStatewideCompletedEventArgs.
                RaiseEvent SearchStatewideCompleted(Me, New SearchStatewideCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetAppointmentDetail", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetAppointmentDetail(ByVal ParticipantListItemXml As String) As String
            ' ParticipantListItemXml is a string parameter, so any markup in it is escaped as
            ' element text in the request rather than embedded as XML, and the service receives
            ' the same characters back as a string.
            Dim results() As Object = Me.Invoke("GetAppointmentDetail", New Object() {ParticipantListItemXml})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAppointmentDetail(ByVal ParticipantListItemXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the single XML-bearing string asynchronously, under the GetAppointmentDetail
            ' action.
            Return Me.BeginInvoke("GetAppointmentDetail", New Object() {ParticipantListItemXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAppointmentDetail(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the detail string in slot 0, or rethrows the call's error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAppointmentDetailAsync(ByVal ParticipantListItemXml As String)
            ' Forwards with no userState.
            Me.GetAppointmentDetailAsync(ParticipantListItemXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAppointmentDetailAsync(ByVal ParticipantListItemXml As String, ByVal userState As Object)
            ' Caches the completion delegate for GetAppointmentDetail on first use.
            If (Me.GetAppointmentDetailOperationCompleted Is Nothing) Then
                Me.GetAppointmentDetailOperationCompleted = AddressOf Me.OnGetAppointmentDetailOperationCompleted
            End If
            ' The single-element array mirrors the synchronous method's one parameter.
            Me.InvokeAsync("GetAppointmentDetail", New Object() {ParticipantListItemXml}, Me.GetAppointmentDetailOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAppointmentDetailOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAppointmentDetailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Only reached when GetAppointmentDetailCompleted has subscribers.
                RaiseEvent GetAppointmentDetailCompleted(Me, New GetAppointmentDetailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/ToggleOnSite", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function ToggleOnSite(ByVal stateWicId As String, ByVal OnPremisesDate As String, ByVal householdId As String) As String
            ' Three strings in the order stateWicId, OnPremisesDate, householdId. The date is
            ' passed through as text, with no format check on this side.
            Dim results() As Object = Me.Invoke("ToggleOnSite", New Object() {stateWicId, OnPremisesDate, householdId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginToggleOnSite(ByVal stateWicId As String, ByVal OnPremisesDate As String, ByVal householdId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same three arguments and order as ToggleOnSite.
            Return Me.BeginInvoke("ToggleOnSite", New Object() {stateWicId, OnPremisesDate, householdId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndToggleOnSite(ByVal asyncResult As System.IAsyncResult) As String
            ' Slot 0 holds the toggle result string, and errors from the call are rethrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ToggleOnSiteAsync(ByVal stateWicId As String, ByVal OnPremisesDate As String, ByVal householdId As String)
            ' Forwards with no userState.
            Me.ToggleOnSiteAsync(stateWicId, OnPremisesDate, householdId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ToggleOnSiteAsync(ByVal stateWicId As String, ByVal OnPremisesDate As String, ByVal householdId As String, ByVal userState As Object)
            If (Me.ToggleOnSiteOperationCompleted Is Nothing) Then
                Me.ToggleOnSiteOperationCompleted = AddressOf Me.OnToggleOnSiteOperationCompleted
            End If
            ' Keep this order in step with ToggleOnSite's parameters.
            Me.InvokeAsync("ToggleOnSite", New Object() {stateWicId, OnPremisesDate, householdId}, Me.ToggleOnSiteOperationCompleted, userState)
        End Sub
        
        Private Sub OnToggleOnSiteOperationCompleted(ByVal arg As Object)
            If (Not (Me.ToggleOnSiteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only when ToggleOnSiteCompleted has a handler.
                RaiseEvent ToggleOnSiteCompleted(Me, New ToggleOnSiteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetOnsiteList", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetOnsiteList(ByVal clinicId As String, ByVal agencyId As String, ByVal showAllMembers As Boolean) As String
            ' showAllMembers is the only Boolean argument in this class and is serialized as an
            ' XML boolean. clinicId comes before agencyId here, the reverse of the search methods,
            ' so the two are easy to swap by mistake.
            Dim results() As Object = Me.Invoke("GetOnsiteList", New Object() {clinicId, agencyId, showAllMembers})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetOnsiteList(ByVal clinicId As String, ByVal agencyId As String, ByVal showAllMembers As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Keeps the clinicId, agencyId, showAllMembers order of GetOnsiteList.
            Return Me.BeginInvoke("GetOnsiteList", New Object() {clinicId, agencyId, showAllMembers}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetOnsiteList(ByVal asyncResult As System.IAsyncResult) As String
            ' Slot 0 is the on-site list as a string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetOnsiteListAsync(ByVal clinicId As String, ByVal agencyId As String, ByVal showAllMembers As Boolean)
            ' Forwards with no userState.
            Me.GetOnsiteListAsync(clinicId, agencyId, showAllMembers, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetOnsiteListAsync(ByVal clinicId As String, ByVal agencyId As String, ByVal showAllMembers As Boolean, ByVal userState As Object)
            If (Me.GetOnsiteListOperationCompleted Is Nothing) Then
                Me.GetOnsiteListOperationCompleted = AddressOf Me.OnGetOnsiteListOperationCompleted
            End If
            ' Boxes showAllMembers into the object array, in the same position as in the
            ' synchronous call.
            Me.InvokeAsync("GetOnsiteList", New Object() {clinicId, agencyId, showAllMembers}, Me.GetOnsiteListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetOnsiteListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetOnsiteListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GetOnsiteListCompleted with the typed args when a handler exists.
                RaiseEvent GetOnsiteListCompleted(Me, New GetOnsiteListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetXferHistory", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetXferHistory(ByVal stateWicId As String, ByVal lastName As String, ByVal firstName As String, ByVal middleInitial As String, ByVal fromDate As String, ByVal toDate As String) As String
            ' fromDate and toDate are plain strings, so their format and validity are left to the
            ' service. Arguments go stateWicId, the three name parts, then the two dates.
            Dim results() As Object = Me.Invoke("GetXferHistory", New Object() {stateWicId, lastName, firstName, middleInitial, fromDate, toDate})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetXferHistory(ByVal stateWicId As String, ByVal lastName As String, ByVal firstName As String, ByVal middleInitial As String, ByVal fromDate As String, ByVal toDate As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same six-argument order as GetXferHistory.
            Return Me.BeginInvoke("GetXferHistory", New Object() {stateWicId, lastName, firstName, middleInitial, fromDate, toDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetXferHistory(ByVal asyncResult As System.IAsyncResult) As String
            ' Slot 0 holds the history string, and any fault is rethrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetXferHistoryAsync(ByVal stateWicId As String, ByVal lastName As String, ByVal firstName As String, ByVal middleInitial As String, ByVal fromDate As String, ByVal toDate As String)
            ' Forwards with no userState.
            Me.GetXferHistoryAsync(stateWicId, lastName, firstName, middleInitial, fromDate, toDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetXferHistoryAsync(ByVal stateWicId As String, ByVal lastName As String, ByVal firstName As String, ByVal middleInitial As String, ByVal fromDate As String, ByVal toDate As String, ByVal userState As Object)
            If (Me.GetXferHistoryOperationCompleted Is Nothing) Then
                Me.GetXferHistoryOperationCompleted = AddressOf Me.OnGetXferHistoryOperationCompleted
            End If
            ' The date strings keep the last two slots, matching GetXferHistory.
            Me.InvokeAsync("GetXferHistory", New Object() {stateWicId, lastName, firstName, middleInitial, fromDate, toDate}, Me.GetXferHistoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetXferHistoryOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetXferHistoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only when GetXferHistoryCompleted has a handler.
                RaiseEvent GetXferHistoryCompleted(Me, New GetXferHistoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/CreditGroupClass", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function CreditGroupClass(ByRef onsiteListItems As String, ByVal selectedTopics() As Integer) As String
            ' onsiteListItems is ByRef, so the service sends back a value for it as well as the
            ' return value. selectedTopics is serialized as a sequence of integer elements in
            ' array order.
            Dim results() As Object = Me.Invoke("CreditGroupClass", New Object() {onsiteListItems, selectedTopics})
            ' ByRef results follow the return value, so slot 1 holds the new onsiteListItems. The
            ' caller's variable is overwritten only after Invoke succeeds and keeps its old value
            ' if Invoke throws.
            onsiteListItems = CType(results(1),String)
            ' Slot 0 is the method's own return value, read after the ByRef copy-back.
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
