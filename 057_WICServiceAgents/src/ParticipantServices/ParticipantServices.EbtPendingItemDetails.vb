' Client-side SOAP proxy methods that call remote participant, report, outreach and EBT operations
' over HTTP through the SoapHttpClientProtocol base class. An operation can appear as a blocking
' call through Invoke, as a Begin/End pair built on BeginInvoke and EndInvoke, and as an
' event-based XxxAsync call. The event-based form completes through a cached delegate field and an
' OnXxxOperationCompleted handler that raises XxxCompleted. Every variant passes an operation name
' that must match a method on this class carrying SoapDocumentMethodAttribute, because the
' framework reads that method's attributes to build the message. Replies come back as an object
' array whose first element is the return value.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ParticipantServices

    Partial Public Class ParticipantServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Starts the SavePregnancy call without blocking and returns an IAsyncResult. The
        ''' callback, if given, runs when the response arrives, and asyncState comes back through
        ''' IAsyncResult.AsyncState. Pair it with EndSavePregnancy on the returned object to get the
        ''' result or the error.
        ''' </summary>
        Public Function BeginSavePregnancy(ByVal pregnancy As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The name string is looked up on this class to find the attributed SavePregnancy
            ' method, so renaming either side breaks the call. The array carries the arguments in
            ' that method's parameter order.
            Return Me.BeginInvoke("SavePregnancy", New Object() {pregnancy}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Blocks if the call is still running, then returns the string result. A SOAP fault or
        ''' transport failure raised during the call is thrown here, not in the Begin method.
        ''' </summary>
        Public Function EndSavePregnancy(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' EndInvoke returns the response values in order, with the return value first. A
            ' Nothing result passes through CType as Nothing instead of failing.
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Convenience overload with no user state. With several SavePregnancy calls in flight,
        ''' handlers of SavePregnancyCompleted then cannot tell which call finished.
        ''' </summary>
        Public Overloads Sub SavePregnancyAsync(ByVal pregnancy As String)
            Me.SavePregnancyAsync(pregnancy, Nothing)
        End Sub

        ''' <summary>
        ''' Event-based form that returns at once. The outcome arrives later through the
        ''' SavePregnancyCompleted event, not through a return value.
        ''' </summary>
        Public Overloads Sub SavePregnancyAsync(ByVal pregnancy As String, ByVal userState As Object)
            ' The completion delegate is built on first use and kept in the field, so later calls
            ' reuse the same delegate instead of creating one per call.
            If (Me.SavePregnancyOperationCompleted Is Nothing) Then
                Me.SavePregnancyOperationCompleted = AddressOf Me.OnSavePregnancyOperationCompleted
            End If
            ' InvokeAsync captures the current synchronization context, so the completion handler
            ' runs on the starting thread when one exists, such as a UI thread. userState travels
            ' with the request and reappears in the event arguments.
            Me.InvokeAsync("SavePregnancy", New Object() {pregnancy}, Me.SavePregnancyOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Receives the framework's completion callback and turns it into the typed
        ''' SavePregnancyCompleted event.
        ''' </summary>
        Private Sub OnSavePregnancyOperationCompleted(ByVal arg As Object)
            ' SavePregnancyCompletedEvent is the backing field Visual Basic creates for the event
            ' and is Nothing while no handler is attached. In that case the result, any error and
            ' the cancellation flag are dropped without notice.
            If (Not (Me.SavePregnancyCompletedEvent) Is Nothing) Then
                ' InvokeAsync passes an InvokeCompletedEventArgs to the delegate it was given, so
                ' this cast holds for calls started by SavePregnancyAsync.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the raw Results array, Error, Cancelled flag and UserState into the typed
                ' argument object. Handlers should check Error and Cancelled before reading the
                ' result.
                RaiseEvent SavePregnancyCompleted(Me, New SavePregnancyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Declares the SOAP contract: document style with literal encoding, an action URI formed
        ''' from the service namespace plus the operation name, and wrapped parameters. The request
        ''' body is therefore one element named after the operation, holding one child per argument.
        ''' These values must match the server's definition.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SavePostpartum", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtensionAttribute()> _
        Public Function SavePostpartum(ByVal postpartum As String) As String
            ' Sends the request and blocks the calling thread until the reply arrives or the
            ' proxy's Timeout elapses. A server fault surfaces as a SoapException and a network
            ' failure as a WebException.
            Dim results() As Object = Me.Invoke("SavePostpartum", New Object() {postpartum})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Because this form passes the name SavePostpartum, it reuses that method's SOAP
        ''' attributes, including CompressionSoapExtensionAttribute. The callback runs on a
        ''' background thread, not in the caller's context.
        ''' </summary>
        Public Function BeginSavePostpartum(ByVal postpartum As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SavePostpartum", New Object() {postpartum}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Must receive the IAsyncResult produced by BeginSavePostpartum on this same proxy;
        ''' EndInvoke rejects one that came from elsewhere.
        ''' </summary>
        Public Function EndSavePostpartum(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Forwards with a Nothing user state, so such calls cannot be singled out later by their
        ''' state object.
        ''' </summary>
        Public Overloads Sub SavePostpartumAsync(ByVal postpartum As String)
            Me.SavePostpartumAsync(postpartum, Nothing)
        End Sub

        ''' <summary>
        ''' The completion delegate field is shared by every SavePostpartumAsync call on this proxy,
        ''' so all of them report through OnSavePostpartumOperationCompleted.
        ''' </summary>
        Public Overloads Sub SavePostpartumAsync(ByVal postpartum As String, ByVal userState As Object)
            If (Me.SavePostpartumOperationCompleted Is Nothing) Then
                Me.SavePostpartumOperationCompleted = AddressOf Me.OnSavePostpartumOperationCompleted
            End If
            ' Returns before the server answers. The array must follow the attributed
            ' SavePostpartum signature, which has the single postpartum string.
            Me.InvokeAsync("SavePostpartum", New Object() {postpartum}, Me.SavePostpartumOperationCompleted, userState)
        End Sub

        Private Sub OnSavePostpartumOperationCompleted(ByVal arg As Object)
            ' With no SavePostpartumCompleted subscriber, a failed call leaves no trace, because
            ' the error object surfaces only through the event.
            If (Not (Me.SavePostpartumCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The user state given to SavePostpartumAsync comes back here unchanged, which
                ' lets a handler match the reply to its request.
                RaiseEvent SavePostpartumCompleted(Me, New SavePostpartumCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The attributes are listed in a different order than on neighbouring methods, which has
        ''' no effect. This operation returns a DataSet, which the serializer rebuilds from the
        ''' schema and data carried in the response.
        ''' </summary>
        <CompressionSoapExtensionAttribute(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetStaffActivityReportData", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetStaffActivityReportData(ByVal month As Integer, ByVal year As Integer, ByVal reportType As StateOfficeReportEnum, ByVal clinicId As String, ByVal agencyId As String) As System.Data.DataSet
            ' The Integer and enum arguments are boxed into the array. XmlSerializer writes an
            ' enum by its member name, so the server must know the same StateOfficeReportEnum
            ' member names; month = 3 is sent as the text 3.
            Dim results() As Object = Me.Invoke("GetStaffActivityReportData", New Object() {month, year, reportType, clinicId, agencyId})
            ' The DataSet is a local copy built from the reply, so changes made to it are not sent
            ' back unless they are passed to another call.
            Return CType(results(0), System.Data.DataSet)
        End Function

        ''' <summary>
        ''' Non-blocking start of the report query. It takes the same five arguments in the same
        ''' order, followed by the callback and the state object.
        ''' </summary>
        Public Function BeginGetStaffActivityReportData(ByVal month As Integer, ByVal year As Integer, ByVal reportType As StateOfficeReportEnum, ByVal clinicId As String, ByVal agencyId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetStaffActivityReportData", New Object() {month, year, reportType, clinicId, agencyId}, callback, asyncState)
        End Function

        ''' <summary>
        ''' The cast yields Nothing when the server returns no DataSet, so callers should test for
        ''' Nothing before reading its tables.
        ''' </summary>
        Public Function EndGetStaffActivityReportData(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), System.Data.DataSet)
        End Function

        ''' <summary>
        ''' Omitting userState means two overlapping report requests, for example for different
        ''' clinics, cannot be told apart in the completion handler.
        ''' </summary>
        Public Overloads Sub GetStaffActivityReportDataAsync(ByVal month As Integer, ByVal year As Integer, ByVal reportType As StateOfficeReportEnum, ByVal clinicId As String, ByVal agencyId As String)
            Me.GetStaffActivityReportDataAsync(month, year, reportType, clinicId, agencyId, Nothing)
        End Sub

        Public Overloads Sub GetStaffActivityReportDataAsync(ByVal month As Integer, ByVal year As Integer, ByVal reportType As StateOfficeReportEnum, ByVal clinicId As String, ByVal agencyId As String, ByVal userState As Object)
            ' The field is a SendOrPostCallback, the delegate type InvokeAsync takes for
            ' completion. It is bound to OnGetStaffActivityReportDataOperationCompleted the first
            ' time it is needed.
            If (Me.GetStaffActivityReportDataOperationCompleted Is Nothing) Then
                Me.GetStaffActivityReportDataOperationCompleted = AddressOf Me.OnGetStaffActivityReportDataOperationCompleted
            End If
            ' The five arguments are packed by position. Swapping month and year would still
            ' compile, since both are Integer, but would send each value under the other's
            ' parameter name.
            Me.InvokeAsync("GetStaffActivityReportData", New Object() {month, year, reportType, clinicId, agencyId}, Me.GetStaffActivityReportDataOperationCompleted, userState)
        End Sub

        Private Sub OnGetStaffActivityReportDataOperationCompleted(ByVal arg As Object)
            ' The report DataSet reaches callers only through GetStaffActivityReportDataCompleted;
            ' with no subscriber, the downloaded data is discarded.
            If (Not (Me.GetStaffActivityReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetStaffActivityReportDataCompleted(Me, New GetStaffActivityReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Takes one identifier and returns the server's answer as a plain string. Any structure
        ''' inside that string is left to the caller to parse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetEducationContacts", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtensionAttribute()> _
        Public Function GetEducationContacts(ByVal stateWicId As String) As String
            ' The single stateWicId becomes the only child element of the wrapped request. A
            ' Nothing argument is not checked here and goes to the serializer as is.
            Dim results() As Object = Me.Invoke("GetEducationContacts", New Object() {stateWicId})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Begin form for GetEducationContacts. The IAsyncResult it returns is the token
        ''' EndGetEducationContacts needs.
        ''' </summary>
        Public Function BeginGetEducationContacts(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetEducationContacts", New Object() {stateWicId}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Rethrows any failure of the call, so error handling belongs around this End call rather
        ''' than around the Begin call.
        ''' </summary>
        Public Function EndGetEducationContacts(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub GetEducationContactsAsync(ByVal stateWicId As String)
            Me.GetEducationContactsAsync(stateWicId, Nothing)
        End Sub

        ''' <summary>
        ''' Every call to this method shares the same cached completion delegate, so distinct
        ''' userState objects are the only way to separate concurrent requests.
        ''' </summary>
        Public Overloads Sub GetEducationContactsAsync(ByVal stateWicId As String, ByVal userState As Object)
            If (Me.GetEducationContactsOperationCompleted Is Nothing) Then
                Me.GetEducationContactsOperationCompleted = AddressOf Me.OnGetEducationContactsOperationCompleted
            End If
            ' The request proceeds in the background and the caller's thread continues
            ' immediately.
            Me.InvokeAsync("GetEducationContacts", New Object() {stateWicId}, Me.GetEducationContactsOperationCompleted, userState)
        End Sub

        Private Sub OnGetEducationContactsOperationCompleted(ByVal arg As Object)
            ' Tests the event's backing field so that no event arguments are built when nobody is
            ' listening.
            If (Not (Me.GetEducationContactsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetEducationContactsCompleted(Me, New GetEducationContactsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Looks up outreach agencies for a county code and a zip code. Both strings are sent as
        ''' given, with no trimming or validation here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetOutreachAgencies", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtensionAttribute()> _
        Public Function GetOutreachAgencies(ByVal countyCode As String, ByVal zipCode As String) As String
            ' countyCode goes first and zipCode second, matching the web method's parameters.
            ' Reversing them would send each value under the other's element name.
            Dim results() As Object = Me.Invoke("GetOutreachAgencies", New Object() {countyCode, zipCode})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Starts the outreach lookup with both codes. The callback and asyncState are not part of
        ''' the SOAP message.
        ''' </summary>
        Public Function BeginGetOutreachAgencies(ByVal countyCode As String, ByVal zipCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetOutreachAgencies", New Object() {countyCode, zipCode}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns the string result once the call started by BeginGetOutreachAgencies ends,
        ''' waiting if it has not finished.
        ''' </summary>
        Public Function EndGetOutreachAgencies(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub GetOutreachAgenciesAsync(ByVal countyCode As String, ByVal zipCode As String)
            Me.GetOutreachAgenciesAsync(countyCode, zipCode, Nothing)
        End Sub

        Public Overloads Sub GetOutreachAgenciesAsync(ByVal countyCode As String, ByVal zipCode As String, ByVal userState As Object)
            If (Me.GetOutreachAgenciesOperationCompleted Is Nothing) Then
                Me.GetOutreachAgenciesOperationCompleted = AddressOf Me.OnGetOutreachAgenciesOperationCompleted
            End If
            ' The user state is bound to this single request and returned with its completion,
            ' whether the call succeeds, fails or is cancelled.
            Me.InvokeAsync("GetOutreachAgencies", New Object() {countyCode, zipCode}, Me.GetOutreachAgenciesOperationCompleted, userState)
        End Sub

        Private Sub OnGetOutreachAgenciesOperationCompleted(ByVal arg As Object)
            ' The handler runs in the context captured when GetOutreachAgenciesAsync was called,
            ' so when that call began on a UI thread, subscribers run on that thread.
            If (Not (Me.GetOutreachAgenciesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetOutreachAgenciesCompleted(Me, New GetOutreachAgenciesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' With literal wrapped parameters, the parameter name HouseHoldId, with its
        ''' capitalization, becomes the request element name. It must match the server's parameter
        ''' exactly.
        ''' </summary>
        <CompressionSoapExtensionAttribute(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetEBAccount", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetEBAccount(ByVal HouseHoldId As String) As String
            Dim results() As Object = Me.Invoke("GetEBAccount", New Object() {HouseHoldId})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' The Begin form sends the same HouseHoldId element as the blocking form, because both
        ''' resolve to the attributed GetEBAccount method.
        ''' </summary>
        Public Function BeginGetEBAccount(ByVal HouseHoldId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetEBAccount", New Object() {HouseHoldId}, callback, asyncState)
        End Function

        ''' <summary>
        ''' The string result here is the same value the blocking GetEBAccount would return,
        ''' obtained after the asynchronous call completes.
        ''' </summary>
        Public Function EndGetEBAccount(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub GetEBAccountAsync(ByVal HouseHoldId As String)
            Me.GetEBAccountAsync(HouseHoldId, Nothing)
        End Sub

        Public Overloads Sub GetEBAccountAsync(ByVal HouseHoldId As String, ByVal userState As Object)
            If (Me.GetEBAccountOperationCompleted Is Nothing) Then
                Me.GetEBAccountOperationCompleted = AddressOf Me.OnGetEBAccountOperationCompleted
            End If
            ' Queues the account request and returns. The caller learns the outcome only from
            ' GetEBAccountCompleted.
            Me.InvokeAsync("GetEBAccount", New Object() {HouseHoldId}, Me.GetEBAccountOperationCompleted, userState)
        End Sub

        Private Sub OnGetEBAccountOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetEBAccountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetEBAccountCompleted(Me, New GetEBAccountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Fetches item details as a DataSet for one household change record and transaction type;
        ''' both identifiers travel as strings.
        ''' </summary>
        <CompressionSoapExtensionAttribute(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetFoodInstrumentItemDetails", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetFoodInstrumentItemDetails(ByVal householdChangeEbtId As String, ByVal transactionTypeId As String) As System.Data.DataSet
            ' The two identifiers are written as sibling child elements of the request, in this
            ' order.
            Dim results() As Object = Me.Invoke("GetFoodInstrumentItemDetails", New Object() {householdChangeEbtId, transactionTypeId})
            Return CType(results(0), System.Data.DataSet)
        End Function

        Public Function BeginGetFoodInstrumentItemDetails(ByVal householdChangeEbtId As String, ByVal transactionTypeId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFoodInstrumentItemDetails", New Object() {householdChangeEbtId, transactionTypeId}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Converts the first response value to a DataSet. A non-DataSet value would fail this cast
        ''' at run time, because Option Strict Off defers the check.
        ''' </summary>
        Public Function EndGetFoodInstrumentItemDetails(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), System.Data.DataSet)
        End Function

        Public Overloads Sub GetFoodInstrumentItemDetailsAsync(ByVal householdChangeEbtId As String, ByVal transactionTypeId As String)
            Me.GetFoodInstrumentItemDetailsAsync(householdChangeEbtId, transactionTypeId, Nothing)
        End Sub

        Public Overloads Sub GetFoodInstrumentItemDetailsAsync(ByVal householdChangeEbtId As String, ByVal transactionTypeId As String, ByVal userState As Object)
            If (Me.GetFoodInstrumentItemDetailsOperationCompleted Is Nothing) Then
                Me.GetFoodInstrumentItemDetailsOperationCompleted = AddressOf Me.OnGetFoodInstrumentItemDetailsOperationCompleted
            End If
            ' The user state passed here is what GetFoodInstrumentItemDetailsCompleted handlers
            ' receive, letting them relate details to the record they asked for.
            Me.InvokeAsync("GetFoodInstrumentItemDetails", New Object() {householdChangeEbtId, transactionTypeId}, Me.GetFoodInstrumentItemDetailsOperationCompleted, userState)
        End Sub

        Private Sub OnGetFoodInstrumentItemDetailsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFoodInstrumentItemDetailsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFoodInstrumentItemDetailsCompleted(Me, New GetFoodInstrumentItemDetailsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Counterpart of GetFoodInstrumentItemDetails keyed by household instead of by household
        ''' change record. DeleteEbtPendingFoodInstrumentItemDetails takes the same two arguments.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetEbtPendingFoodInstrumentItemDetails", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtensionAttribute()> _
        Public Function GetEbtPendingFoodInstrumentItemDetails(ByVal householdId As String, ByVal transactionTypeId As String) As System.Data.DataSet
            ' The householdId and transactionTypeId are sent in that order, matching the parameter
            ' order of this attributed method.
            Dim results() As Object = Me.Invoke("GetEbtPendingFoodInstrumentItemDetails", New Object() {householdId, transactionTypeId})
            Return CType(results(0), System.Data.DataSet)
        End Function

        Public Function BeginGetEbtPendingFoodInstrumentItemDetails(ByVal householdId As String, ByVal transactionTypeId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetEbtPendingFoodInstrumentItemDetails", New Object() {householdId, transactionTypeId}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Waits for the pending-details call if needed, then returns its DataSet or Nothing,
        ''' rethrowing any failure from the call.
        ''' </summary>
        Public Function EndGetEbtPendingFoodInstrumentItemDetails(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), System.Data.DataSet)
        End Function

        Public Overloads Sub GetEbtPendingFoodInstrumentItemDetailsAsync(ByVal householdId As String, ByVal transactionTypeId As String)
            Me.GetEbtPendingFoodInstrumentItemDetailsAsync(householdId, transactionTypeId, Nothing)
        End Sub

        Public Overloads Sub GetEbtPendingFoodInstrumentItemDetailsAsync(ByVal householdId As String, ByVal transactionTypeId As String, ByVal userState As Object)
            If (Me.GetEbtPendingFoodInstrumentItemDetailsOperationCompleted Is Nothing) Then
                Me.GetEbtPendingFoodInstrumentItemDetailsOperationCompleted = AddressOf Me.OnGetEbtPendingFoodInstrumentItemDetailsOperationCompleted
            End If
            ' Each call reuses the completion delegate cached in the field above, so all
            ' pending-details requests report through one handler.
            Me.InvokeAsync("GetEbtPendingFoodInstrumentItemDetails", New Object() {householdId, transactionTypeId}, Me.GetEbtPendingFoodInstrumentItemDetailsOperationCompleted, userState)
        End Sub

        Private Sub OnGetEbtPendingFoodInstrumentItemDetailsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetEbtPendingFoodInstrumentItemDetailsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetEbtPendingFoodInstrumentItemDetailsCompleted(Me, New GetEbtPendingFoodInstrumentItemDetailsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends a household identifier together with a state WIC identifier and returns the
        ''' server's reply as one string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetEbtPendingHouseholdsByHouseholdId", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtensionAttribute()> _
        Public Function GetEbtPendingHouseholdsByHouseholdId(ByVal householdId As String, ByVal stateWicId As String) As String
            ' Argument order is householdId first, then stateWicId, matching the attributed
            ' signature.
            Dim results() As Object = Me.Invoke("GetEbtPendingHouseholdsByHouseholdId", New Object() {householdId, stateWicId})
            Return CType(results(0), String)
        End Function

        Public Function BeginGetEbtPendingHouseholdsByHouseholdId(ByVal householdId As String, ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetEbtPendingHouseholdsByHouseholdId", New Object() {householdId, stateWicId}, callback, asyncState)
        End Function

        Public Function EndGetEbtPendingHouseholdsByHouseholdId(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub GetEbtPendingHouseholdsByHouseholdIdAsync(ByVal householdId As String, ByVal stateWicId As String)
            Me.GetEbtPendingHouseholdsByHouseholdIdAsync(householdId, stateWicId, Nothing)
        End Sub

        Public Overloads Sub GetEbtPendingHouseholdsByHouseholdIdAsync(ByVal householdId As String, ByVal stateWicId As String, ByVal userState As Object)
            If (Me.GetEbtPendingHouseholdsByHouseholdIdOperationCompleted Is Nothing) Then
                Me.GetEbtPendingHouseholdsByHouseholdIdOperationCompleted = AddressOf Me.OnGetEbtPendingHouseholdsByHouseholdIdOperationCompleted
            End If
            ' Both identifiers and the user state are captured now, so later changes to the
            ' caller's variables do not affect this request.
            Me.InvokeAsync("GetEbtPendingHouseholdsByHouseholdId", New Object() {householdId, stateWicId}, Me.GetEbtPendingHouseholdsByHouseholdIdOperationCompleted, userState)
        End Sub

        Private Sub OnGetEbtPendingHouseholdsByHouseholdIdOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetEbtPendingHouseholdsByHouseholdIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetEbtPendingHouseholdsByHouseholdIdCompleted(Me, New GetEbtPendingHouseholdsByHouseholdIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Takes only a household identifier; the plural in the operation name refers to the
        ''' server's reply, which arrives as a single string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetEbtActiveHouseholdChangeStateWicIds", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtensionAttribute()> _
        Public Function GetEbtActiveHouseholdChangeStateWicIds(ByVal householdId As String) As String
            Dim results() As Object = Me.Invoke("GetEbtActiveHouseholdChangeStateWicIds", New Object() {householdId})
            Return CType(results(0), String)
        End Function

        Public Function BeginGetEbtActiveHouseholdChangeStateWicIds(ByVal householdId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetEbtActiveHouseholdChangeStateWicIds", New Object() {householdId}, callback, asyncState)
        End Function

        Public Function EndGetEbtActiveHouseholdChangeStateWicIds(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub GetEbtActiveHouseholdChangeStateWicIdsAsync(ByVal householdId As String)
            Me.GetEbtActiveHouseholdChangeStateWicIdsAsync(householdId, Nothing)
        End Sub

        Public Overloads Sub GetEbtActiveHouseholdChangeStateWicIdsAsync(ByVal householdId As String, ByVal userState As Object)
            If (Me.GetEbtActiveHouseholdChangeStateWicIdsOperationCompleted Is Nothing) Then
                Me.GetEbtActiveHouseholdChangeStateWicIdsOperationCompleted = AddressOf Me.OnGetEbtActiveHouseholdChangeStateWicIdsOperationCompleted
            End If
            ' Starts the lookup without blocking; the reply string arrives through
            ' GetEbtActiveHouseholdChangeStateWicIdsCompleted.
            Me.InvokeAsync("GetEbtActiveHouseholdChangeStateWicIds", New Object() {householdId}, Me.GetEbtActiveHouseholdChangeStateWicIdsOperationCompleted, userState)
        End Sub

        Private Sub OnGetEbtActiveHouseholdChangeStateWicIdsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetEbtActiveHouseholdChangeStateWicIdsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetEbtActiveHouseholdChangeStateWicIdsCompleted(Me, New GetEbtActiveHouseholdChangeStateWicIdsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The delete returns no value, so this is a Sub. Failures still arrive as exceptions from
        ''' Invoke.
        ''' </summary>
        <CompressionSoapExtensionAttribute(), System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteEbtPendingFoodInstrumentItemDetails", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Sub DeleteEbtPendingFoodInstrumentItemDetails(ByVal householdId As String, ByVal transactionTypeId As String)
            ' The result array from Invoke is ignored, because the operation defines no return
            ' value.
            Me.Invoke("DeleteEbtPendingFoodInstrumentItemDetails", New Object() {householdId, transactionTypeId})
        End Sub

        ''' <summary>
        ''' Begin form of the delete. The IAsyncResult it returns must later go to
        ''' EndDeleteEbtPendingFoodInstrumentItemDetails.
        ''' </summary>
        Public Function BeginDeleteEbtPendingFoodInstrumentItemDetails(ByVal householdId As String, ByVal transactionTypeId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteEbtPendingFoodInstrumentItemDetails", New Object() {householdId, transactionTypeId}, callback, asyncState)
        End Function

        ''' <summary>
        ''' There is no value to read, but calling this is still the only way to learn whether the
        ''' delete failed, because errors from the call are rethrown here.
        ''' </summary>
        Public Sub EndDeleteEbtPendingFoodInstrumentItemDetails(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub

    End Class

End Namespace
