' Client-side proxy members that call a remote SOAP service for caseload report data. Most
' operations are offered three ways: a blocking call, a Begin/End pair, and an event-based Async
' method with a completed event. All of them go through the base SoapHttpClientProtocol by passing
' the operation name and an object array, and that array's order must follow the parameter list of
' the method carrying the SOAP attributes, because the name selects whose metadata shapes the
' request. The event-based path uses one delegate field per operation, filled on first use and
' then reused, plus a private handler that turns InvokeCompletedEventArgs into that operation's
' typed completed event. Results come back as element 0 of an object array and are cast to String,
' or to DataSet for the two participation-undup operations.
Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CaseLoadServices
    
    Partial Public Class CaseLoadServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Starts GetBFCertificationPeriods without blocking and returns the IAsyncResult at once.
        ''' BeginInvoke takes the action, namespaces and parameter names from the proxy method with
        ''' this exact name, so a mistyped string fails at run time rather than at compile time.
        ''' callback fires when the response arrives, and asyncState is carried through the
        ''' IAsyncResult.
        ''' </summary>
        Public Function BeginGetBFCertificationPeriods(ByVal agencyID As String, ByVal startDate As Date, ByVal endDate As Date, ByVal reportType As StateOfficeReportEnum, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array is serialized by position: agencyID, startDate, endDate, reportType must
            ' stay in the order the attributed method declares them, or values land in the wrong
            ' request elements.
            Return Me.BeginInvoke("GetBFCertificationPeriods", New Object() {agencyID, startDate, endDate, reportType}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pass the IAsyncResult returned by the matching Begin call. If the request is still
        ''' running this waits for it, and any SOAP fault or network error the call hit is thrown
        ''' here rather than from the Begin call.
        ''' </summary>
        Public Function EndGetBFCertificationPeriods(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The return value is always element 0 of the results array. A Nothing element passes
            ' through the cast as Nothing, while a value of another type would throw
            ' InvalidCastException.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' This overload passes Nothing as userState, so the completed event's UserState is Nothing
        ''' and the call cannot be singled out later through CancelAsync.
        ''' </summary>
        Public Overloads Sub GetBFCertificationPeriodsAsync(ByVal agencyID As String, ByVal startDate As Date, ByVal endDate As Date, ByVal reportType As StateOfficeReportEnum)
            Me.GetBFCertificationPeriodsAsync(agencyID, startDate, endDate, reportType, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based start: it returns immediately and reports only through
        ''' GetBFCertificationPeriodsCompleted. userState comes back unchanged as the event's
        ''' UserState, which is how a handler tells overlapping calls on one proxy apart.
        ''' </summary>
        Public Overloads Sub GetBFCertificationPeriodsAsync(ByVal agencyID As String, ByVal startDate As Date, ByVal endDate As Date, ByVal reportType As StateOfficeReportEnum, ByVal userState As Object)
            ' The completion delegate is built once per proxy instance and kept in this field, so
            ' every later call reuses the same SendOrPostCallback instead of allocating a new one.
            If (Me.GetBFCertificationPeriodsOperationCompleted Is Nothing) Then
                Me.GetBFCertificationPeriodsOperationCompleted = AddressOf Me.OnGetBFCertificationPeriodsOperationCompleted
            End If
            ' InvokeAsync records the caller's synchronization context and posts the completion
            ' delegate back to it. When started from a UI thread, the completed event is therefore
            ' raised on that thread.
            Me.InvokeAsync("GetBFCertificationPeriods", New Object() {agencyID, startDate, endDate, reportType}, Me.GetBFCertificationPeriodsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called once for each finished InvokeAsync call, with an InvokeCompletedEventArgs in arg.
        ''' Success, failure and cancellation all arrive here as values in Results, Error and
        ''' Cancelled rather than as exceptions.
        ''' </summary>
        Private Sub OnGetBFCertificationPeriodsOperationCompleted(ByVal arg As Object)
            ' Tests the event's backing field so that, when no handler is attached, the cast and
            ' the event-args allocation are skipped and the outcome is dropped.
            If (Not (Me.GetBFCertificationPeriodsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args receive the whole Results array together with Error, Cancelled
                ' and UserState. A handler should check Error and Cancelled before it reads the
                ' result.
                RaiseEvent GetBFCertificationPeriodsCompleted(Me, New GetBFCertificationPeriodsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SOAP metadata for the woman-items call. The action URI is split across two literals
        ''' joined with &amp;, and the two parts form one constant, so the SOAPAction header carries
        ''' the joined string. Document/literal use with Wrapped style puts agencyId, startDate and
        ''' endDate as child elements of a GetRiskFactorAtCertificationWomanItems element in the
        ''' request namespace.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GetRiskFactorAtCertificationWomanIte"& _ 
            "ms", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetRiskFactorAtCertificationWomanItems(ByVal agencyId As String, ByVal startDate As Date, ByVal endDate As Date) As String
            ' Blocking call: Invoke sends the request and waits on the calling thread for up to
            ' the proxy's Timeout. A SOAP fault surfaces as SoapException, and a network or
            ' timeout failure as WebException.
            Dim results() As Object = Me.Invoke("GetRiskFactorAtCertificationWomanItems", New Object() {agencyId, startDate, endDate})
            ' The response's single return value is element 0. The service's answer reaches the
            ' caller as one String, and any further parsing is up to the caller.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' APM start for the woman items. It shares its name string, and so its SOAP metadata, with
        ''' the synchronous method above.
        ''' </summary>
        Public Function BeginGetRiskFactorAtCertificationWomanItems(ByVal agencyId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetRiskFactorAtCertificationWomanItems", New Object() {agencyId, startDate, endDate}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Ends the woman-items call begun by the Begin method. Passing an IAsyncResult from a
        ''' different operation's Begin call would yield that operation's result array instead.
        ''' </summary>
        Public Function EndGetRiskFactorAtCertificationWomanItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, with the same limits as the other single-state overloads:
        ''' no cancellation handle and a Nothing UserState.
        ''' </summary>
        Public Overloads Sub GetRiskFactorAtCertificationWomanItemsAsync(ByVal agencyId As String, ByVal startDate As Date, ByVal endDate As Date)
            Me.GetRiskFactorAtCertificationWomanItemsAsync(agencyId, startDate, endDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' Results are reported through GetRiskFactorAtCertificationWomanItemsCompleted.
        ''' </summary>
        Public Overloads Sub GetRiskFactorAtCertificationWomanItemsAsync(ByVal agencyId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal userState As Object)
            If (Me.GetRiskFactorAtCertificationWomanItemsOperationCompleted Is Nothing) Then
                Me.GetRiskFactorAtCertificationWomanItemsOperationCompleted = AddressOf Me.OnGetRiskFactorAtCertificationWomanItemsOperationCompleted
            End If
            ' The argument order is agencyId, startDate, endDate, matching the synchronous
            ' signature, and the same order is used by every entry point of this operation.
            Me.InvokeAsync("GetRiskFactorAtCertificationWomanItems", New Object() {agencyId, startDate, endDate}, Me.GetRiskFactorAtCertificationWomanItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the generic completion into the woman-items event. It runs on the context
        ''' InvokeAsync captured, so handlers may touch UI objects when the call was started from
        ''' the UI thread.
        ''' </summary>
        Private Sub OnGetRiskFactorAtCertificationWomanItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetRiskFactorAtCertificationWomanItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetRiskFactorAtCertificationWomanItemsCompleted(Me, New GetRiskFactorAtCertificationWomanItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The child-items call has the same attribute shape as the woman items, with its action
        ''' URI likewise joined from two literals. Only the operation name differs, so the wrapper
        ''' element is GetRiskFactorAtCertificationChildItems.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GetRiskFactorAtCertificationChildIte"& _ 
            "ms", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetRiskFactorAtCertificationChildItems(ByVal agencyId As String, ByVal startDate As Date, ByVal endDate As Date) As String
            ' The same three-argument blocking pattern as the woman items. A caller can use one
            ' date range for woman, child and infant requests, since their parameter lists match.
            Dim results() As Object = Me.Invoke("GetRiskFactorAtCertificationChildItems", New Object() {agencyId, startDate, endDate})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the child-items request on the APM path. Every Begin call must eventually be
        ''' paired with EndGetRiskFactorAtCertificationChildItems to get the result or the error.
        ''' </summary>
        Public Function BeginGetRiskFactorAtCertificationChildItems(ByVal agencyId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetRiskFactorAtCertificationChildItems", New Object() {agencyId, startDate, endDate}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' May wait if the child request is still running, and throws what the request threw.
        ''' </summary>
        Public Function EndGetRiskFactorAtCertificationChildItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Convenience form that leaves the completed event's UserState as Nothing.
        ''' </summary>
        Public Overloads Sub GetRiskFactorAtCertificationChildItemsAsync(ByVal agencyId As String, ByVal startDate As Date, ByVal endDate As Date)
            Me.GetRiskFactorAtCertificationChildItemsAsync(agencyId, startDate, endDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' Results go to GetRiskFactorAtCertificationChildItemsCompleted. The field check below
        ''' makes the handler hookup happen only on the first call on this instance.
        ''' </summary>
        Public Overloads Sub GetRiskFactorAtCertificationChildItemsAsync(ByVal agencyId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal userState As Object)
            If (Me.GetRiskFactorAtCertificationChildItemsOperationCompleted Is Nothing) Then
                Me.GetRiskFactorAtCertificationChildItemsOperationCompleted = AddressOf Me.OnGetRiskFactorAtCertificationChildItemsOperationCompleted
            End If
            ' The operation name here must match the synchronous child-items method, because
            ' InvokeAsync looks up that method's SOAP metadata by name.
            Me.InvokeAsync("GetRiskFactorAtCertificationChildItems", New Object() {agencyId, startDate, endDate}, Me.GetRiskFactorAtCertificationChildItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the raw completion for child items into the typed event. When nobody is
        ''' subscribed, the finished call leaves no trace.
        ''' </summary>
        Private Sub OnGetRiskFactorAtCertificationChildItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetRiskFactorAtCertificationChildItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetRiskFactorAtCertificationChildItemsCompleted(Me, New GetRiskFactorAtCertificationChildItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The infant-items call lists the compression attribute first, but attribute order has no
        ''' effect on the request. The action URI is again joined from two literals into one
        ''' constant.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GetRiskFactorAtCertificationInfantIte"& _ 
            "ms", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRiskFactorAtCertificationInfantItems(ByVal agencyId As String, ByVal startDate As Date, ByVal endDate As Date) As String
            ' Blocking infant-items call, taking the same three arguments in the same order as the
            ' woman and child calls.
            Dim results() As Object = Me.Invoke("GetRiskFactorAtCertificationInfantItems", New Object() {agencyId, startDate, endDate})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Non-blocking start for infant items. asyncState is available from the returned
        ''' IAsyncResult and inside callback.
        ''' </summary>
        Public Function BeginGetRiskFactorAtCertificationInfantItems(ByVal agencyId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetRiskFactorAtCertificationInfantItems", New Object() {agencyId, startDate, endDate}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the infant result as a String and throws any fault raised during the call.
        ''' </summary>
        Public Function EndGetRiskFactorAtCertificationInfantItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing for userState.
        ''' </summary>
        Public Overloads Sub GetRiskFactorAtCertificationInfantItemsAsync(ByVal agencyId As String, ByVal startDate As Date, ByVal endDate As Date)
            Me.GetRiskFactorAtCertificationInfantItemsAsync(agencyId, startDate, endDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based infant request. A userState object that is still tied to a pending call on
        ''' this proxy should not be reused for a second call until the first completes.
        ''' </summary>
        Public Overloads Sub GetRiskFactorAtCertificationInfantItemsAsync(ByVal agencyId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal userState As Object)
            If (Me.GetRiskFactorAtCertificationInfantItemsOperationCompleted Is Nothing) Then
                Me.GetRiskFactorAtCertificationInfantItemsOperationCompleted = AddressOf Me.OnGetRiskFactorAtCertificationInfantItemsOperationCompleted
            End If
            ' The name and argument array must stay aligned with the synchronous infant signature.
            Me.InvokeAsync("GetRiskFactorAtCertificationInfantItems", New Object() {agencyId, startDate, endDate}, Me.GetRiskFactorAtCertificationInfantItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetRiskFactorAtCertificationInfantItemsCompleted only when at least one handler
        ''' is attached.
        ''' </summary>
        Private Sub OnGetRiskFactorAtCertificationInfantItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetRiskFactorAtCertificationInfantItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetRiskFactorAtCertificationInfantItemsCompleted(Me, New GetRiskFactorAtCertificationInfantItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Insurance-type items take a month and a year instead of a date range. With Wrapped
        ''' style, a call with month 7 and year Y sends a GetParticipantInsuranceTypeItems element
        ''' whose children are month=7 and year=Y. No range check happens on this side, so a month
        ''' of 0 or 13 is sent unchanged for the service to judge.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GetParticipantInsuranceTypeItems", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetParticipantInsuranceTypeItems(ByVal month As Integer, ByVal year As Integer) As String
            ' Both integers are boxed into the argument array in declaration order. Swapping them
            ' would send the year as the month.
            Dim results() As Object = Me.Invoke("GetParticipantInsuranceTypeItems", New Object() {month, year})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' APM start for insurance types. Like every Begin method here it does no validation, so
        ''' bad arguments only show up as a fault from the End call.
        ''' </summary>
        Public Function BeginGetParticipantInsuranceTypeItems(ByVal month As Integer, ByVal year As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetParticipantInsuranceTypeItems", New Object() {month, year}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes the insurance-type call and casts element 0 to String.
        ''' </summary>
        Public Function EndGetParticipantInsuranceTypeItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing for userState.
        ''' </summary>
        Public Overloads Sub GetParticipantInsuranceTypeItemsAsync(ByVal month As Integer, ByVal year As Integer)
            Me.GetParticipantInsuranceTypeItemsAsync(month, year, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based insurance-type request, reported through
        ''' GetParticipantInsuranceTypeItemsCompleted.
        ''' </summary>
        Public Overloads Sub GetParticipantInsuranceTypeItemsAsync(ByVal month As Integer, ByVal year As Integer, ByVal userState As Object)
            If (Me.GetParticipantInsuranceTypeItemsOperationCompleted Is Nothing) Then
                Me.GetParticipantInsuranceTypeItemsOperationCompleted = AddressOf Me.OnGetParticipantInsuranceTypeItemsOperationCompleted
            End If
            ' Sends the month and year in the order of the synchronous signature, together with
            ' the shared completion delegate.
            Me.InvokeAsync("GetParticipantInsuranceTypeItems", New Object() {month, year}, Me.GetParticipantInsuranceTypeItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the generic completion data into the insurance-type event args.
        ''' </summary>
        Private Sub OnGetParticipantInsuranceTypeItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetParticipantInsuranceTypeItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetParticipantInsuranceTypeItemsCompleted(Me, New GetParticipantInsuranceTypeItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Food-prescription items declare endDate before startDate, unlike the risk-factor calls.
        ''' Under Wrapped style the child elements are named after the parameters, so the request
        ''' carries an endDate element followed by a startDate element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GetFoodPrescriptionReportItems", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetFoodPrescriptionReportItems(ByVal agencyId As String, ByVal endDate As Date, ByVal startDate As Date) As String
            ' The array keeps the declared order of agencyId, endDate, startDate because Invoke
            ' maps elements by position. Passing {agencyId, startDate, endDate} here would put the
            ' start date into the endDate element and the end date into the startDate element.
            Dim results() As Object = Me.Invoke("GetFoodPrescriptionReportItems", New Object() {agencyId, endDate, startDate})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The Begin form takes the same endDate-first parameter order. Callers switching from a
        ''' risk-factor call must reorder their date arguments.
        ''' </summary>
        Public Function BeginGetFoodPrescriptionReportItems(ByVal agencyId As String, ByVal endDate As Date, ByVal startDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFoodPrescriptionReportItems", New Object() {agencyId, endDate, startDate}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the food-prescription result string, or throws the fault the call produced.
        ''' </summary>
        Public Function EndGetFoodPrescriptionReportItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing for userState and keeps the endDate-first order.
        ''' </summary>
        Public Overloads Sub GetFoodPrescriptionReportItemsAsync(ByVal agencyId As String, ByVal endDate As Date, ByVal startDate As Date)
            Me.GetFoodPrescriptionReportItemsAsync(agencyId, endDate, startDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based food-prescription request, reported through
        ''' GetFoodPrescriptionReportItemsCompleted.
        ''' </summary>
        Public Overloads Sub GetFoodPrescriptionReportItemsAsync(ByVal agencyId As String, ByVal endDate As Date, ByVal startDate As Date, ByVal userState As Object)
            If (Me.GetFoodPrescriptionReportItemsOperationCompleted Is Nothing) Then
                Me.GetFoodPrescriptionReportItemsOperationCompleted = AddressOf Me.OnGetFoodPrescriptionReportItemsOperationCompleted
            End If
            ' Same endDate-before-startDate array as the synchronous and Begin forms, so all three
            ' entry points send identical requests.
            Me.InvokeAsync("GetFoodPrescriptionReportItems", New Object() {agencyId, endDate, startDate}, Me.GetFoodPrescriptionReportItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises the food-prescription event only when it has subscribers.
        ''' </summary>
        Private Sub OnGetFoodPrescriptionReportItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFoodPrescriptionReportItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFoodPrescriptionReportItemsCompleted(Me, New GetFoodPrescriptionReportItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Redeemed participation undup items take a month and a year and, unlike the
        ''' string-returning calls above, return a DataSet.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GetRedeemedParticipationUndupItems", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRedeemedParticipationUndupItems(ByVal month As Integer, ByVal year As Integer) As System.Data.DataSet
            ' Sends the month and year by position.
            Dim results() As Object = Me.Invoke("GetRedeemedParticipationUndupItems", New Object() {month, year})
            ' The response element is read back as a DataSet, which XmlSerializer rebuilds from
            ' the schema and data carried in the message. The cast expects exactly that type at
            ' element 0.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' APM start for the redeemed-participation DataSet request.
        ''' </summary>
        Public Function BeginGetRedeemedParticipationUndupItems(ByVal month As Integer, ByVal year As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetRedeemedParticipationUndupItems", New Object() {month, year}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the DataSet from the finished call. Because the DataSet is rebuilt from the
        ''' message, changes a caller makes to it are not sent back to the service.
        ''' </summary>
        Public Function EndGetRedeemedParticipationUndupItems(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Passes Nothing for userState.
        ''' </summary>
        Public Overloads Sub GetRedeemedParticipationUndupItemsAsync(ByVal month As Integer, ByVal year As Integer)
            Me.GetRedeemedParticipationUndupItemsAsync(month, year, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based redeemed-participation request. The DataSet reaches handlers through
        ''' GetRedeemedParticipationUndupItemsCompleted.
        ''' </summary>
        Public Overloads Sub GetRedeemedParticipationUndupItemsAsync(ByVal month As Integer, ByVal year As Integer, ByVal userState As Object)
            If (Me.GetRedeemedParticipationUndupItemsOperationCompleted Is Nothing) Then
                Me.GetRedeemedParticipationUndupItemsOperationCompleted = AddressOf Me.OnGetRedeemedParticipationUndupItemsOperationCompleted
            End If
            ' The operation name decides the SOAP metadata, so it must name the DataSet-returning
            ' method and not the reported-participation twin below.
            Me.InvokeAsync("GetRedeemedParticipationUndupItems", New Object() {month, year}, Me.GetRedeemedParticipationUndupItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the raw result array, still holding the deserialized DataSet, into the
        ''' redeemed-participation event args.
        ''' </summary>
        Private Sub OnGetRedeemedParticipationUndupItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetRedeemedParticipationUndupItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetRedeemedParticipationUndupItemsCompleted(Me, New GetRedeemedParticipationUndupItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Reported participation undup items mirror the redeemed call: they take a month and a
        ''' year and return a DataSet. They differ only in the operation name, and so in the
        ''' SOAPAction and wrapper element.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GetReportedParticipationUndupItems", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetReportedParticipationUndupItems(ByVal month As Integer, ByVal year As Integer) As System.Data.DataSet
            ' Sends the month and year in that order, as with the redeemed call.
            Dim results() As Object = Me.Invoke("GetReportedParticipationUndupItems", New Object() {month, year})
            ' Element 0 is cast to DataSet. A Nothing response element yields Nothing rather than
            ' an empty DataSet, so callers must check for it.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' APM start for the reported-participation request.
        ''' </summary>
        Public Function BeginGetReportedParticipationUndupItems(ByVal month As Integer, ByVal year As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetReportedParticipationUndupItems", New Object() {month, year}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Ends the reported-participation call, waiting if needed and throwing any fault.
        ''' </summary>
        Public Function EndGetReportedParticipationUndupItems(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Passes Nothing for userState.
        ''' </summary>
        Public Overloads Sub GetReportedParticipationUndupItemsAsync(ByVal month As Integer, ByVal year As Integer)
            Me.GetReportedParticipationUndupItemsAsync(month, year, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based reported-participation request, reported through
        ''' GetReportedParticipationUndupItemsCompleted.
        ''' </summary>
        Public Overloads Sub GetReportedParticipationUndupItemsAsync(ByVal month As Integer, ByVal year As Integer, ByVal userState As Object)
            If (Me.GetReportedParticipationUndupItemsOperationCompleted Is Nothing) Then
                Me.GetReportedParticipationUndupItemsOperationCompleted = AddressOf Me.OnGetReportedParticipationUndupItemsOperationCompleted
            End If
            ' Reuses the delegate held in the field and passes the caller's userState through to
            ' the event.
            Me.InvokeAsync("GetReportedParticipationUndupItems", New Object() {month, year}, Me.GetReportedParticipationUndupItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards completion data to the reported-participation event only when a handler is
        ''' attached.
        ''' </summary>
        Private Sub OnGetReportedParticipationUndupItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetReportedParticipationUndupItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetReportedParticipationUndupItemsCompleted(Me, New GetReportedParticipationUndupItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Newly enrolled pregnancy trimester detail items combine a date range with a reportBy
        ''' value of StateOfficeReportEnum. XmlSerializer writes an enum as its member name, not its
        ''' number, so the member name chosen is what the service receives. The action URI is again
        ''' joined from two literals.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GetNewlyEnrolledPregnancyTrimesterD"& _ 
            "etailItems", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetNewlyEnrolledPregnancyTrimesterDetailItems(ByVal agencyId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal reportBy As StateOfficeReportEnum) As String
            ' The four arguments are placed in declared order, with reportBy last, matching the BF
            ' certification call's layout.
            Dim results() As Object = Me.Invoke("GetNewlyEnrolledPregnancyTrimesterDetailItems", New Object() {agencyId, startDate, endDate, reportBy})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' APM start for the trimester-detail request, taking the enum as the fourth argument.
        ''' </summary>
        Public Function BeginGetNewlyEnrolledPregnancyTrimesterDetailItems(ByVal agencyId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal reportBy As StateOfficeReportEnum, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetNewlyEnrolledPregnancyTrimesterDetailItems", New Object() {agencyId, startDate, endDate, reportBy}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the trimester-detail String result, or throws what the call raised.
        ''' </summary>
        Public Function EndGetNewlyEnrolledPregnancyTrimesterDetailItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing for userState while forwarding all four request arguments.
        ''' </summary>
        Public Overloads Sub GetNewlyEnrolledPregnancyTrimesterDetailItemsAsync(ByVal agencyId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal reportBy As StateOfficeReportEnum)
            Me.GetNewlyEnrolledPregnancyTrimesterDetailItemsAsync(agencyId, startDate, endDate, reportBy, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based trimester-detail request, reported through
        ''' GetNewlyEnrolledPregnancyTrimesterDetailItemsCompleted.
        ''' </summary>
        Public Overloads Sub GetNewlyEnrolledPregnancyTrimesterDetailItemsAsync(ByVal agencyId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal reportBy As StateOfficeReportEnum, ByVal userState As Object)
            If (Me.GetNewlyEnrolledPregnancyTrimesterDetailItemsOperationCompleted Is Nothing) Then
                Me.GetNewlyEnrolledPregnancyTrimesterDetailItemsOperationCompleted = AddressOf Me.OnGetNewlyEnrolledPregnancyTrimesterDetailItemsOperationCompleted
            End If
            ' The operation name and argument order here must match the synchronous
            ' trimester-detail method exactly.
            Me.InvokeAsync("GetNewlyEnrolledPregnancyTrimesterDetailItems", New Object() {agencyId, startDate, endDate, reportBy}, Me.GetNewlyEnrolledPregnancyTrimesterDetailItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the trimester-detail completion into its typed event.
        ''' </summary>
        Private Sub OnGetNewlyEnrolledPregnancyTrimesterDetailItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetNewlyEnrolledPregnancyTrimesterDetailItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetNewlyEnrolledPregnancyTrimesterDetailItemsCompleted(Me, New GetNewlyEnrolledPregnancyTrimesterDetailItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Clinic activity items take a month and a year and return a String, and only a blocking
        ''' form of this call is present.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GetClinicActivityItems", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetClinicActivityItems(ByVal month As Integer, ByVal year As Integer) As String
            ' The request carries a GetClinicActivityItems wrapper element with month and year
            ' children, in that order. Neither value is checked here.
            Dim results() As Object = Me.Invoke("GetClinicActivityItems", New Object() {month, year})
            ' The String at element 0 is returned unchanged, and a fault or network failure is
            ' thrown from the Invoke call above.
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
