' Client-side calls to remote SOAP report operations, each sending a few filter values such as
' agency, month and year and getting back a single string. Most operations come in up to three
' calling styles built on the SoapHttpClientProtocol base: a blocking call through Invoke, a
' Begin/End pair over BeginInvoke and EndInvoke, and an event-based form that starts InvokeAsync
' and later raises a Completed event. Every style refers to the operation by a name string that
' must match a method of this class carrying SoapDocumentMethodAttribute, and passes arguments as
' an object array in that method's parameter order. The event-based form lazily creates one
' completion delegate per operation, stores it in a field and reuses it on later calls. An End
' call must receive the IAsyncResult returned by the matching Begin call.
Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols

Namespace CaseLoadServices

    Partial Public Class CaseLoadServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Starts the request without blocking and returns at once; callback runs when the response
        ''' or a failure arrives, and asyncState comes back through the returned IAsyncResult. The
        ''' name passed to BeginInvoke is looked up among this class's SOAP-attributed methods, so
        ''' the method of that name supplies the action, namespaces and the wrapped literal message
        ''' shape used here.
        ''' </summary>
        Public Function BeginGetStatewideEducationContacts(ByVal agencyId As String, ByVal month As Integer, ByVal year As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Positions in the array are bound to that method's parameters in order: index 0
            ' agencyId, 1 month, 2 year. Swapping month and year still compiles, since both are
            ' Integer, but sends the values under the wrong elements.
            Return Me.BeginInvoke("GetStatewideEducationContacts", New Object() {agencyId, month, year}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Must be given the IAsyncResult returned by BeginGetStatewideEducationContacts. It blocks
        ''' until the call is done if it has not finished yet, and any transport or SOAP fault from
        ''' the call is thrown here rather than at Begin time.
        ''' </summary>
        Public Function EndGetStatewideEducationContacts(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke returns the return value first, followed by any out parameters; this
            ' operation has none, so the array holds just the reply.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The reply is typed as String on the method definition, so the cast only unboxes what
            ' deserialization produced; a null reply element gives Nothing.
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Convenience overload that passes no user state. Results then arrive through the
        ''' GetStatewideEducationContactsCompleted event with UserState set to Nothing.
        ''' </summary>
        Public Overloads Sub GetStatewideEducationContactsAsync(ByVal agencyId As String, ByVal month As Integer, ByVal year As Integer)
            Me.GetStatewideEducationContactsAsync(agencyId, month, year, Nothing)
        End Sub

        ''' <summary>
        ''' userState is carried through to the completion event's UserState so the handler can tell
        ''' concurrent calls apart, and it is the key that CancelAsync on the base class takes to
        ''' cancel one pending call.
        ''' </summary>
        Public Overloads Sub GetStatewideEducationContactsAsync(ByVal agencyId As String, ByVal month As Integer, ByVal year As Integer, ByVal userState As Object)
            ' The completion delegate is created once on the first async call and kept in the
            ' field, so later calls reuse the same delegate instead of allocating a new one each
            ' time.
            If (Me.GetStatewideEducationContactsOperationCompleted Is Nothing) Then
                Me.GetStatewideEducationContactsOperationCompleted = AddressOf Me.OnGetStatewideEducationContactsOperationCompleted
            End If
            ' InvokeAsync returns immediately; when the call ends, the stored delegate is posted
            ' with an InvokeCompletedEventArgs, normally back on the synchronization context that
            ' was current when this call began, such as a UI thread.
            Me.InvokeAsync("GetStatewideEducationContacts", New Object() {agencyId, month, year}, Me.GetStatewideEducationContactsOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' arg is the InvokeCompletedEventArgs built by the base class; it is typed Object because
        ''' the delegate follows the SendOrPostCallback shape.
        ''' </summary>
        Private Sub OnGetStatewideEducationContactsOperationCompleted(ByVal arg As Object)
            ' GetStatewideEducationContactsCompletedEvent is the hidden backing field of the
            ' event. When no handler is attached the result, any error included, is discarded
            ' without being unpacked.
            If (Not (Me.GetStatewideEducationContactsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = (CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs))
                ' Results, Error, Cancelled and UserState are copied as they are into the typed
                ' event args, so a failed or cancelled call still raises the event and the handler
                ' must check Error and Cancelled before reading the result.
                RaiseEvent GetStatewideEducationContactsCompleted(Me, New GetStatewideEducationContactsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The first argument is the SOAP action header; the namespaces set the XML namespace of
        ''' the request and response wrapper elements. Wrapped style puts month and year inside one
        ''' element named after the operation. The CompressionSoapExtension attribute also applies
        ''' to this method's messages.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GetFormulaComplianceReportItems", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtension()> _
        Public Function GetFormulaComplianceReportItems(ByVal month As Integer, ByVal year As Integer) As String
            ' Blocks the calling thread until the reply is received or a failure is thrown; a
            ' server fault arrives as a SoapException from this line. The name string must stay
            ' equal to this method's own name, because Invoke resolves the message layout from the
            ' method of that name.
            Dim results() As Object = Me.Invoke("GetFormulaComplianceReportItems", New Object() {month, year})
            ' results(0) is the return value; the array has no other entries because the operation
            ' has no out parameters.
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Shares the operation definition of GetFormulaComplianceReportItems through the name
        ''' string, so renaming that method without updating this string breaks the Begin/End and
        ''' Async calls.
        ''' </summary>
        Public Function BeginGetFormulaComplianceReportItems(ByVal month As Integer, ByVal year As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFormulaComplianceReportItems", New Object() {month, year}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Any exception raised during the request surfaces here, so the End call must be made even
        ''' when only the error matters.
        ''' </summary>
        Public Function EndGetFormulaComplianceReportItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Same as the three-argument overload with userState Nothing.
        ''' </summary>
        Public Overloads Sub GetFormulaComplianceReportItemsAsync(ByVal month As Integer, ByVal year As Integer)
            Me.GetFormulaComplianceReportItemsAsync(month, year, Nothing)
        End Sub

        ''' <summary>
        ''' Unlike the Begin/End pair, this form reports through
        ''' GetFormulaComplianceReportItemsCompleted rather than a callback argument, so handlers
        ''' must be attached before the call to receive its result.
        ''' </summary>
        Public Overloads Sub GetFormulaComplianceReportItemsAsync(ByVal month As Integer, ByVal year As Integer, ByVal userState As Object)
            ' Lazy setup of the shared completion delegate, repeated for every call after the
            ' first without effect.
            If (Me.GetFormulaComplianceReportItemsOperationCompleted Is Nothing) Then
                Me.GetFormulaComplianceReportItemsOperationCompleted = AddressOf Me.OnGetFormulaComplianceReportItemsOperationCompleted
            End If
            ' Arguments go in the same order as the synchronous method: month at index 0, year at
            ' index 1.
            Me.InvokeAsync("GetFormulaComplianceReportItems", New Object() {month, year}, Me.GetFormulaComplianceReportItemsOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Runs when the asynchronous call finishes, after the base class has either the reply, an
        ''' error or a cancellation.
        ''' </summary>
        Private Sub OnGetFormulaComplianceReportItemsOperationCompleted(ByVal arg As Object)
            ' No subscriber means nothing is raised and the outcome is lost.
            If (Not (Me.GetFormulaComplianceReportItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = (CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs))
                ' The typed event args wrap the raw Results array; the handler reads the string
                ' reply through them.
                RaiseEvent GetFormulaComplianceReportItemsCompleted(Me, New GetFormulaComplianceReportItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Same message settings as the other operations in this class: document style, literal
        ''' use, wrapped parameters under the shared request and response namespace, plus the
        ''' CompressionSoapExtension attribute.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/LoadClinicActivity", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtension()> _
        Public Function LoadClinicActivity(ByVal month As Integer, ByVal year As Integer) As String
            ' The name must match this method so that Invoke finds its parameter list; month is
            ' sent first and year second.
            Dim results() As Object = Me.Invoke("LoadClinicActivity", New Object() {month, year})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' The returned IAsyncResult is the handle that must later be passed to
        ''' EndLoadClinicActivity.
        ''' </summary>
        Public Function BeginLoadClinicActivity(ByVal month As Integer, ByVal year As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("LoadClinicActivity", New Object() {month, year}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Waits for completion if needed, then rethrows any failure from the call before unpacking
        ''' the reply.
        ''' </summary>
        Public Function EndLoadClinicActivity(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Passes Nothing as userState, so this call cannot be picked out by state in the
        ''' completion handler.
        ''' </summary>
        Public Overloads Sub LoadClinicActivityAsync(ByVal month As Integer, ByVal year As Integer)
            Me.LoadClinicActivityAsync(month, year, Nothing)
        End Sub

        ''' <summary>
        ''' Starting a second call with the same non-null userState while the first is still pending
        ''' is rejected by the base class, so concurrent calls need distinct state objects.
        ''' </summary>
        Public Overloads Sub LoadClinicActivityAsync(ByVal month As Integer, ByVal year As Integer, ByVal userState As Object)
            If (Me.LoadClinicActivityOperationCompleted Is Nothing) Then
                Me.LoadClinicActivityOperationCompleted = AddressOf Me.OnLoadClinicActivityOperationCompleted
            End If
            ' The delegate posted on completion is the one cached in
            ' LoadClinicActivityOperationCompleted.
            Me.InvokeAsync("LoadClinicActivity", New Object() {month, year}, Me.LoadClinicActivityOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Bridges the untyped completion callback to the strongly typed
        ''' LoadClinicActivityCompleted event.
        ''' </summary>
        Private Sub OnLoadClinicActivityOperationCompleted(ByVal arg As Object)
            ' The check on the backing field keeps the event args from being built when nobody
            ' listens.
            If (Not (Me.LoadClinicActivityCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = (CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs))
                ' Error, Cancelled and UserState pass through unchanged, so errors are reported in
                ' the event rather than thrown.
                RaiseEvent LoadClinicActivityCompleted(Me, New LoadClinicActivityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Four parameters go into the wrapped request element in declaration order: reportBy,
        ''' agencyId, startPeriod, endPeriod.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/LoadComPrenatalPostpartumCert", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtension()> _
        Public Function LoadComPrenatalPostpartumCert(ByVal reportBy As Integer, ByVal agencyId As String, ByVal startPeriod As String, ByVal endPeriod As String) As String
            ' startPeriod and endPeriod are both strings, so mixing them up compiles; the array
            ' order here must stay the same as the parameter list above, because binding is by
            ' position.
            Dim results() As Object = Me.Invoke("LoadComPrenatalPostpartumCert", New Object() {reportBy, agencyId, startPeriod, endPeriod})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Non-blocking start of LoadComPrenatalPostpartumCert; callback and asyncState are handed
        ''' to BeginInvoke unchanged.
        ''' </summary>
        Public Function BeginLoadComPrenatalPostpartumCert(ByVal reportBy As Integer, ByVal agencyId As String, ByVal startPeriod As String, ByVal endPeriod As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("LoadComPrenatalPostpartumCert", New Object() {reportBy, agencyId, startPeriod, endPeriod}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Ends the call begun by BeginLoadComPrenatalPostpartumCert; a fault from the server is
        ''' thrown here.
        ''' </summary>
        Public Function EndLoadComPrenatalPostpartumCert(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Forwards to the overload below with no user state.
        ''' </summary>
        Public Overloads Sub LoadComPrenatalPostpartumCertAsync(ByVal reportBy As Integer, ByVal agencyId As String, ByVal startPeriod As String, ByVal endPeriod As String)
            Me.LoadComPrenatalPostpartumCertAsync(reportBy, agencyId, startPeriod, endPeriod, Nothing)
        End Sub

        ''' <summary>
        ''' The completion delegate field is checked and filled before InvokeAsync so that the
        ''' delegate exists when the base class needs it.
        ''' </summary>
        Public Overloads Sub LoadComPrenatalPostpartumCertAsync(ByVal reportBy As Integer, ByVal agencyId As String, ByVal startPeriod As String, ByVal endPeriod As String, ByVal userState As Object)
            If (Me.LoadComPrenatalPostpartumCertOperationCompleted Is Nothing) Then
                Me.LoadComPrenatalPostpartumCertOperationCompleted = AddressOf Me.OnLoadComPrenatalPostpartumCertOperationCompleted
            End If
            ' The array must list the same four values, in the same order, as the synchronous call
            ' sends.
            Me.InvokeAsync("LoadComPrenatalPostpartumCert", New Object() {reportBy, agencyId, startPeriod, endPeriod}, Me.LoadComPrenatalPostpartumCertOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Invoked by the base class with the outcome of LoadComPrenatalPostpartumCertAsync.
        ''' </summary>
        Private Sub OnLoadComPrenatalPostpartumCertOperationCompleted(ByVal arg As Object)
            If (Not (Me.LoadComPrenatalPostpartumCertCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = (CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs))
                ' Raised even for errors and cancellations; the handler must inspect Error before
                ' using the reply.
                RaiseEvent LoadComPrenatalPostpartumCertCompleted(Me, New LoadComPrenatalPostpartumCertCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Six values form this request; AgencyId keeps its capitalised name, and the parameter
        ''' names here are the element names used in the wrapped request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/LoadNutritionalRiskFactorAtCertByCat", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtension()> _
        Public Function LoadNutritionalRiskFactorAtCertByCat(ByVal AgencyId As String, ByVal year As Integer, ByVal startMonth As Integer, ByVal endMonth As Integer, ByVal reportBy As Integer, ByVal wicStatus As String) As String
            ' Index order: 0 AgencyId, 1 year, 2 startMonth, 3 endMonth, 4 reportBy, 5 wicStatus.
            ' For example, with startMonth 1 and endMonth 3, swapping positions 2 and 3 would send
            ' startMonth 3 and endMonth 1 with no compile error.
            Dim results() As Object = Me.Invoke("LoadNutritionalRiskFactorAtCertByCat", New Object() {AgencyId, year, startMonth, endMonth, reportBy, wicStatus})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Uses the same six-value array as the synchronous call, with callback and asyncState
        ''' added at the end.
        ''' </summary>
        Public Function BeginLoadNutritionalRiskFactorAtCertByCat(ByVal AgencyId As String, ByVal year As Integer, ByVal startMonth As Integer, ByVal endMonth As Integer, ByVal reportBy As Integer, ByVal wicStatus As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("LoadNutritionalRiskFactorAtCertByCat", New Object() {AgencyId, year, startMonth, endMonth, reportBy, wicStatus}, callback, asyncState)
        End Function

        ''' <summary>
        ''' EndInvoke yields a single element because the operation returns only its string reply.
        ''' </summary>
        Public Function EndLoadNutritionalRiskFactorAtCertByCat(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' No user state, so the completed event reports UserState as Nothing.
        ''' </summary>
        Public Overloads Sub LoadNutritionalRiskFactorAtCertByCatAsync(ByVal AgencyId As String, ByVal year As Integer, ByVal startMonth As Integer, ByVal endMonth As Integer, ByVal reportBy As Integer, ByVal wicStatus As String)
            Me.LoadNutritionalRiskFactorAtCertByCatAsync(AgencyId, year, startMonth, endMonth, reportBy, wicStatus, Nothing)
        End Sub

        ''' <summary>
        ''' userState travels with this call only; the six report arguments are sent as in the
        ''' synchronous form.
        ''' </summary>
        Public Overloads Sub LoadNutritionalRiskFactorAtCertByCatAsync(ByVal AgencyId As String, ByVal year As Integer, ByVal startMonth As Integer, ByVal endMonth As Integer, ByVal reportBy As Integer, ByVal wicStatus As String, ByVal userState As Object)
            If (Me.LoadNutritionalRiskFactorAtCertByCatOperationCompleted Is Nothing) Then
                Me.LoadNutritionalRiskFactorAtCertByCatOperationCompleted = AddressOf Me.OnLoadNutritionalRiskFactorAtCertByCatOperationCompleted
            End If
            ' Completion is delivered through the cached
            ' LoadNutritionalRiskFactorAtCertByCatOperationCompleted delegate.
            Me.InvokeAsync("LoadNutritionalRiskFactorAtCertByCat", New Object() {AgencyId, year, startMonth, endMonth, reportBy, wicStatus}, Me.LoadNutritionalRiskFactorAtCertByCatOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Converts the base class completion data into the typed
        ''' LoadNutritionalRiskFactorAtCertByCatCompleted event.
        ''' </summary>
        Private Sub OnLoadNutritionalRiskFactorAtCertByCatOperationCompleted(ByVal arg As Object)
            If (Not (Me.LoadNutritionalRiskFactorAtCertByCatCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = (CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs))
                ' All four parts of the outcome are forwarded; nothing is thrown here even when
                ' the call failed.
                RaiseEvent LoadNutritionalRiskFactorAtCertByCatCompleted(Me, New LoadNutritionalRiskFactorAtCertByCatCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Mixes Integer, String and Boolean parameters; closeOutMothCCYYMM is sent as text exactly
        ''' as given, with no formatting or validation in this method.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/LoadCaseloadAssignedComparisonEnroll", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtension()> _
        Public Function LoadCaseloadAssignedComparisonEnroll(ByVal month As Integer, ByVal year As Integer, ByVal closeOutMothCCYYMM As String, ByVal isEnrollment As Boolean) As String
            ' The Boolean isEnrollment is last at index 3; positions must stay aligned with the
            ' parameter list.
            Dim results() As Object = Me.Invoke("LoadCaseloadAssignedComparisonEnroll", New Object() {month, year, closeOutMothCCYYMM, isEnrollment})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Begin form of LoadCaseloadAssignedComparisonEnroll; pair it with
        ''' EndLoadCaseloadAssignedComparisonEnroll.
        ''' </summary>
        Public Function BeginLoadCaseloadAssignedComparisonEnroll(ByVal month As Integer, ByVal year As Integer, ByVal closeOutMothCCYYMM As String, ByVal isEnrollment As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("LoadCaseloadAssignedComparisonEnroll", New Object() {month, year, closeOutMothCCYYMM, isEnrollment}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Rethrows any failure of the call, otherwise returns the string reply.
        ''' </summary>
        Public Function EndLoadCaseloadAssignedComparisonEnroll(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Delegates with userState Nothing.
        ''' </summary>
        Public Overloads Sub LoadCaseloadAssignedComparisonEnrollAsync(ByVal month As Integer, ByVal year As Integer, ByVal closeOutMothCCYYMM As String, ByVal isEnrollment As Boolean)
            Me.LoadCaseloadAssignedComparisonEnrollAsync(month, year, closeOutMothCCYYMM, isEnrollment, Nothing)
        End Sub

        ''' <summary>
        ''' The same four arguments as the synchronous call, plus state that comes back in the
        ''' completed event.
        ''' </summary>
        Public Overloads Sub LoadCaseloadAssignedComparisonEnrollAsync(ByVal month As Integer, ByVal year As Integer, ByVal closeOutMothCCYYMM As String, ByVal isEnrollment As Boolean, ByVal userState As Object)
            If (Me.LoadCaseloadAssignedComparisonEnrollOperationCompleted Is Nothing) Then
                Me.LoadCaseloadAssignedComparisonEnrollOperationCompleted = AddressOf Me.OnLoadCaseloadAssignedComparisonEnrollOperationCompleted
            End If
            ' The array order matches the synchronous call: month, year, closeOutMothCCYYMM,
            ' isEnrollment.
            Me.InvokeAsync("LoadCaseloadAssignedComparisonEnroll", New Object() {month, year, closeOutMothCCYYMM, isEnrollment}, Me.LoadCaseloadAssignedComparisonEnrollOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Handles completion of LoadCaseloadAssignedComparisonEnrollAsync.
        ''' </summary>
        Private Sub OnLoadCaseloadAssignedComparisonEnrollOperationCompleted(ByVal arg As Object)
            If (Not (Me.LoadCaseloadAssignedComparisonEnrollCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = (CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs))
                ' The handler receives Error and Cancelled alongside the result and must check
                ' them before reading it.
                RaiseEvent LoadCaseloadAssignedComparisonEnrollCompleted(Me, New LoadCaseloadAssignedComparisonEnrollCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Attribute order differs from the earlier operations but has no effect; the same SOAP
        ''' settings and CompressionSoapExtension apply.
        ''' </summary>
        <CompressionSoapExtension(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GetFormulaContNContReportItems", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetFormulaContNContReportItems(ByVal month As Integer, ByVal year As Integer) As String
            ' Two-value request, month at index 0 and year at index 1, sent under the name
            ' GetFormulaContNContReportItems.
            Dim results() As Object = Me.Invoke("GetFormulaContNContReportItems", New Object() {month, year})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Returns the IAsyncResult that EndGetFormulaContNContReportItems needs.
        ''' </summary>
        Public Function BeginGetFormulaContNContReportItems(ByVal month As Integer, ByVal year As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFormulaContNContReportItems", New Object() {month, year}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Blocks until the call has finished if it is still running, then throws or returns the
        ''' reply.
        ''' </summary>
        Public Function EndGetFormulaContNContReportItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Forwards with no user state.
        ''' </summary>
        Public Overloads Sub GetFormulaContNContReportItemsAsync(ByVal month As Integer, ByVal year As Integer)
            Me.GetFormulaContNContReportItemsAsync(month, year, Nothing)
        End Sub

        ''' <summary>
        ''' Handlers on GetFormulaContNContReportItemsCompleted must be attached before this call to
        ''' see its result.
        ''' </summary>
        Public Overloads Sub GetFormulaContNContReportItemsAsync(ByVal month As Integer, ByVal year As Integer, ByVal userState As Object)
            If (Me.GetFormulaContNContReportItemsOperationCompleted Is Nothing) Then
                Me.GetFormulaContNContReportItemsOperationCompleted = AddressOf Me.OnGetFormulaContNContReportItemsOperationCompleted
            End If
            ' Starts the call; the cached delegate is posted when it ends.
            Me.InvokeAsync("GetFormulaContNContReportItems", New Object() {month, year}, Me.GetFormulaContNContReportItemsOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Completion bridge for GetFormulaContNContReportItemsAsync.
        ''' </summary>
        Private Sub OnGetFormulaContNContReportItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFormulaContNContReportItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = (CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs))
                ' Builds the typed args only when a handler exists, forwarding the raw outcome
                ' unchanged.
                RaiseEvent GetFormulaContNContReportItemsCompleted(Me, New GetFormulaContNContReportItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' reportType is a StateOfficeReportEnum, serialized by the XML serializer as the enum
        ''' member's name, so the service must know that same name.
        ''' </summary>
        <CompressionSoapExtension(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GetGoalSettingReportItems", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetGoalSettingReportItems(ByVal serviceSiteId As String, ByVal agencyId As String, ByVal month As Integer, ByVal year As Integer, ByVal reportType As StateOfficeReportEnum) As String
            ' Five values in order: serviceSiteId, agencyId, month, year, reportType. Both ids are
            ' strings, so swapping them compiles but sends each under the other's element.
            Dim results() As Object = Me.Invoke("GetGoalSettingReportItems", New Object() {serviceSiteId, agencyId, month, year, reportType})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Begin form with the same five values, followed by callback and asyncState.
        ''' </summary>
        Public Function BeginGetGoalSettingReportItems(ByVal serviceSiteId As String, ByVal agencyId As String, ByVal month As Integer, ByVal year As Integer, ByVal reportType As StateOfficeReportEnum, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetGoalSettingReportItems", New Object() {serviceSiteId, agencyId, month, year, reportType}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Ends the call from BeginGetGoalSettingReportItems and throws any failure it had.
        ''' </summary>
        Public Function EndGetGoalSettingReportItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' No user state is attached to this call.
        ''' </summary>
        Public Overloads Sub GetGoalSettingReportItemsAsync(ByVal serviceSiteId As String, ByVal agencyId As String, ByVal month As Integer, ByVal year As Integer, ByVal reportType As StateOfficeReportEnum)
            Me.GetGoalSettingReportItemsAsync(serviceSiteId, agencyId, month, year, reportType, Nothing)
        End Sub

        ''' <summary>
        ''' Lazy delegate setup, then the asynchronous start with the caller's state.
        ''' </summary>
        Public Overloads Sub GetGoalSettingReportItemsAsync(ByVal serviceSiteId As String, ByVal agencyId As String, ByVal month As Integer, ByVal year As Integer, ByVal reportType As StateOfficeReportEnum, ByVal userState As Object)
            If (Me.GetGoalSettingReportItemsOperationCompleted Is Nothing) Then
                Me.GetGoalSettingReportItemsOperationCompleted = AddressOf Me.OnGetGoalSettingReportItemsOperationCompleted
            End If
            ' The argument order is the same as in the synchronous GetGoalSettingReportItems call.
            Me.InvokeAsync("GetGoalSettingReportItems", New Object() {serviceSiteId, agencyId, month, year, reportType}, Me.GetGoalSettingReportItemsOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Runs once the GetGoalSettingReportItems async call has finished.
        ''' </summary>
        Private Sub OnGetGoalSettingReportItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetGoalSettingReportItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = (CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs))
                ' Raises GetGoalSettingReportItemsCompleted with the outcome, whether it
                ' succeeded, failed or was cancelled.
                RaiseEvent GetGoalSettingReportItemsCompleted(Me, New GetGoalSettingReportItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Same settings as the other operations; four filter values go inside the wrapped request
        ''' element.
        ''' </summary>
        <CompressionSoapExtension(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GetNutritionContactReportItems", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetNutritionContactReportItems(ByVal serviceSiteId As String, ByVal agencyId As String, ByVal month As Integer, ByVal year As Integer) As String
            ' Order is serviceSiteId, agencyId, month, year, which matches the parameter list
            ' exactly.
            Dim results() As Object = Me.Invoke("GetNutritionContactReportItems", New Object() {serviceSiteId, agencyId, month, year})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Non-blocking start; the callback runs when the reply or a failure arrives.
        ''' </summary>
        Public Function BeginGetNutritionContactReportItems(ByVal serviceSiteId As String, ByVal agencyId As String, ByVal month As Integer, ByVal year As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetNutritionContactReportItems", New Object() {serviceSiteId, agencyId, month, year}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Must receive the handle from BeginGetNutritionContactReportItems; a server fault is
        ''' thrown here.
        ''' </summary>
        Public Function EndGetNutritionContactReportItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Forwards to the overload with userState Nothing.
        ''' </summary>
        Public Overloads Sub GetNutritionContactReportItemsAsync(ByVal serviceSiteId As String, ByVal agencyId As String, ByVal month As Integer, ByVal year As Integer)
            Me.GetNutritionContactReportItemsAsync(serviceSiteId, agencyId, month, year, Nothing)
        End Sub

        ''' <summary>
        ''' The state object identifies this call in the completed event and for cancellation.
        ''' </summary>
        Public Overloads Sub GetNutritionContactReportItemsAsync(ByVal serviceSiteId As String, ByVal agencyId As String, ByVal month As Integer, ByVal year As Integer, ByVal userState As Object)
            If (Me.GetNutritionContactReportItemsOperationCompleted Is Nothing) Then
                Me.GetNutritionContactReportItemsOperationCompleted = AddressOf Me.OnGetNutritionContactReportItemsOperationCompleted
            End If
            ' Uses the cached GetNutritionContactReportItemsOperationCompleted delegate for the
            ' completion.
            Me.InvokeAsync("GetNutritionContactReportItems", New Object() {serviceSiteId, agencyId, month, year}, Me.GetNutritionContactReportItemsOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Turns the raw completion data into the typed GetNutritionContactReportItemsCompleted
        ''' event.
        ''' </summary>
        Private Sub OnGetNutritionContactReportItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetNutritionContactReportItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = (CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs))
                ' An error or cancellation is passed to the handler instead of being thrown.
                RaiseEvent GetNutritionContactReportItemsCompleted(Me, New GetNutritionContactReportItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Six string and integer filters; formula and wicStatus are sent as given, with no checks
        ''' in this method.
        ''' </summary>
        <CompressionSoapExtension(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GetFIRedemptions", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetFIRedemptions(ByVal agencyId As String, ByVal clinicId As String, ByVal wicStatus As String, ByVal formula As String, ByVal month As Integer, ByVal year As Integer) As String
            ' Positions: 0 agencyId, 1 clinicId, 2 wicStatus, 3 formula, 4 month, 5 year. The
            ' first four are all strings, so their order can only be checked against the parameter
            ' list.
            Dim results() As Object = Me.Invoke("GetFIRedemptions", New Object() {agencyId, clinicId, wicStatus, formula, month, year})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Begin form of GetFIRedemptions with the same six values; complete it with
        ''' EndGetFIRedemptions.
        ''' </summary>
        Public Function BeginGetFIRedemptions(ByVal agencyId As String, ByVal clinicId As String, ByVal wicStatus As String, ByVal formula As String, ByVal month As Integer, ByVal year As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFIRedemptions", New Object() {agencyId, clinicId, wicStatus, formula, month, year}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Waits for the call if needed, throws any failure, and returns the single string reply.
        ''' </summary>
        Public Function EndGetFIRedemptions(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

    End Class

End Namespace
