' Client-side SOAP calls to a caseload service, covering FI redemptions, income eligibility items,
' clinic and agency eligibles, fiscal years, and county and municipality estimates, each returning
' its result as a string. Each operation offers up to three calling styles: a blocking call
' through Invoke, a Begin/End pair built on IAsyncResult, and an event-based Async method that
' reports through a Completed event. Every style passes the same operation name and an argument
' array to the inherited SoapHttpClientProtocol machinery, which serializes the arguments in order
' into a wrapped, literal SOAP body. The Async style keeps one completion delegate per operation
' on the instance, created on first use and reused by later calls.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CaseLoadServices
    
    Partial Public Class CaseLoadServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Overloads Sub GetFIRedemptionsAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal wicStatus As String, ByVal formula As String, ByVal month As Integer, ByVal year As Integer)
            ' Passing Nothing as userState means the call cannot later be singled out by its state
            ' object, so only one such stateless call should be outstanding at a time.
            Me.GetFIRedemptionsAsync(agencyId, clinicId, wicStatus, formula, month, year, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFIRedemptionsAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal wicStatus As String, ByVal formula As String, ByVal month As Integer, ByVal year As Integer, ByVal userState As Object)
            ' The completion delegate is created once and cached in the instance field, so
            ' repeated calls reuse one delegate instead of allocating a new one each time.
            If (Me.GetFIRedemptionsOperationCompleted Is Nothing) Then
                Me.GetFIRedemptionsOperationCompleted = AddressOf Me.OnGetFIRedemptionsOperationCompleted
            End If
            ' The six arguments must stay in this exact order, because the wrapped parameter style
            ' writes them as child elements in the order of the attributed method's parameter
            ' list; month and year go out as integers, not strings.
            Me.InvokeAsync("GetFIRedemptions", New Object() {agencyId, clinicId, wicStatus, formula, month, year}, Me.GetFIRedemptionsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFIRedemptionsOperationCompleted(ByVal arg As Object)
            ' Accessing the event's backing field directly tells whether any handler is attached;
            ' with no subscribers the finished result, including any error, is discarded silently.
            If (Not (Me.GetFIRedemptionsCompletedEvent) Is Nothing) Then
                ' InvokeAsync always hands back an InvokeCompletedEventArgs, so this cast holds
                ' for every completion routed through the cached delegate.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results array, error, cancellation flag and caller's state are copied into
                ' the typed event args, so a handler checks Error and Cancelled before reading the
                ' result.
                RaiseEvent GetFIRedemptionsCompleted(Me, New GetFIRedemptionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GetIncomeEligibilityItems", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetIncomeEligibilityItems(ByVal agencyId As String, ByVal clinicId As String, ByVal wicStatus As String, ByVal raceEthenic As String, ByVal incomeType As String) As String
            ' Invoke blocks until the response arrives; a SOAP fault from the server comes back as
            ' a SoapException and a transport failure as a WebException, so neither returns a
            ' value here.
            Dim results() As Object = Me.Invoke("GetIncomeEligibilityItems", New Object() {agencyId, clinicId, wicStatus, raceEthenic, incomeType})
            ' The single return value of a wrapped response is at index zero; if the server
            ' returns a nil string, CType yields Nothing rather than an empty string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetIncomeEligibilityItems(ByVal agencyId As String, ByVal clinicId As String, ByVal wicStatus As String, ByVal raceEthenic As String, ByVal incomeType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BeginInvoke returns at once; the callback runs when the response is ready, and the
            ' same IAsyncResult must later be given to EndGetIncomeEligibilityItems to collect the
            ' result or the error.
            Return Me.BeginInvoke("GetIncomeEligibilityItems", New Object() {agencyId, clinicId, wicStatus, raceEthenic, incomeType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetIncomeEligibilityItems(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke blocks if the call has not yet finished, and rethrows any fault or
            ' transport error raised during the background call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetIncomeEligibilityItemsAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal wicStatus As String, ByVal raceEthenic As String, ByVal incomeType As String)
            ' This shorter overload forwards with a Nothing state object, which is the usual
            ' choice when the caller keeps no more than one income eligibility request in flight.
            Me.GetIncomeEligibilityItemsAsync(agencyId, clinicId, wicStatus, raceEthenic, incomeType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetIncomeEligibilityItemsAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal wicStatus As String, ByVal raceEthenic As String, ByVal incomeType As String, ByVal userState As Object)
            ' Lazily binding the handler here means the delegate exists before the first
            ' asynchronous call needs it and is shared by every later call on this instance.
            If (Me.GetIncomeEligibilityItemsOperationCompleted Is Nothing) Then
                Me.GetIncomeEligibilityItemsOperationCompleted = AddressOf Me.OnGetIncomeEligibilityItemsOperationCompleted
            End If
            ' The argument order matches the synchronous method exactly; because the operation
            ' name is resolved to the attributed method, its SOAP settings and extension apply to
            ' this path as well.
            Me.InvokeAsync("GetIncomeEligibilityItems", New Object() {agencyId, clinicId, wicStatus, raceEthenic, incomeType}, Me.GetIncomeEligibilityItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This handler runs in the synchronization context captured when InvokeAsync was called,
        ''' so a UI caller receives the event on its own thread.
        ''' </summary>
        Private Sub OnGetIncomeEligibilityItemsOperationCompleted(ByVal arg As Object)
            ' Without a subscriber nothing is raised, so a caller that attaches its handler only
            ' after starting the call can miss the result.
            If (Not (Me.GetIncomeEligibilityItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetIncomeEligibilityItemsCompleted(Me, New GetIncomeEligibilityItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GetClinicEligibles", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetClinicEligibles(ByVal fiscalYearId As String) As String
            ' The fiscal year identifier is sent as a string; the reply string is the only output,
            ' and nothing here parses or checks its content.
            Dim results() As Object = Me.Invoke("GetClinicEligibles", New Object() {fiscalYearId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetClinicEligibles(ByVal fiscalYearId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same GetClinicEligibles request without blocking; asyncState is handed
            ' back unchanged through the IAsyncResult for the callback to use.
            Return Me.BeginInvoke("GetClinicEligibles", New Object() {fiscalYearId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetClinicEligibles(ByVal asyncResult As System.IAsyncResult) As String
            ' Must receive the IAsyncResult produced by BeginGetClinicEligibles; an unrelated
            ' handle cannot be matched to this operation's pending call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetClinicEligiblesAsync(ByVal fiscalYearId As String)
            ' Forwards with a Nothing state, so completions of overlapping clinic eligibles
            ' requests cannot be told apart by their state object.
            Me.GetClinicEligiblesAsync(fiscalYearId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetClinicEligiblesAsync(ByVal fiscalYearId As String, ByVal userState As Object)
            ' The cached delegate is per operation, so clinic eligibles completions are always
            ' routed to their own handler and never to another operation's.
            If (Me.GetClinicEligiblesOperationCompleted Is Nothing) Then
                Me.GetClinicEligiblesOperationCompleted = AddressOf Me.OnGetClinicEligiblesOperationCompleted
            End If
            ' Supplying a distinct userState for each concurrent call matters, because the base
            ' protocol rejects a second outstanding call that reuses the same non-null state
            ' object.
            Me.InvokeAsync("GetClinicEligibles", New Object() {fiscalYearId}, Me.GetClinicEligiblesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the generic completion data into the typed clinic eligibles event for any attached
        ''' handler.
        ''' </summary>
        Private Sub OnGetClinicEligiblesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetClinicEligiblesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetClinicEligiblesCompleted(Me, New GetClinicEligiblesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GetAgencyEligibles", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetAgencyEligibles(ByVal fiscalYearId As String) As String
            ' Same single-parameter shape as the clinic request, differing only in the operation
            ' name, which also selects the SOAP action taken from the attribute above.
            Dim results() As Object = Me.Invoke("GetAgencyEligibles", New Object() {fiscalYearId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAgencyEligibles(ByVal fiscalYearId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' A callback passed here runs on a worker thread rather than the caller's
            ' synchronization context, unlike the event-based path below.
            Return Me.BeginInvoke("GetAgencyEligibles", New Object() {fiscalYearId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAgencyEligibles(ByVal asyncResult As System.IAsyncResult) As String
            ' Collects the agency eligibles string once the pending call finishes; calling it
            ' before completion simply waits for it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAgencyEligiblesAsync(ByVal fiscalYearId As String)
            ' Defaults the caller state to Nothing and delegates to the full overload.
            Me.GetAgencyEligiblesAsync(fiscalYearId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAgencyEligiblesAsync(ByVal fiscalYearId As String, ByVal userState As Object)
            ' First use wires the handler; later calls find the field already set and skip the
            ' assignment.
            If (Me.GetAgencyEligiblesOperationCompleted Is Nothing) Then
                Me.GetAgencyEligiblesOperationCompleted = AddressOf Me.OnGetAgencyEligiblesOperationCompleted
            End If
            ' The request goes out on a background operation, and completion is reported through
            ' OnGetAgencyEligiblesOperationCompleted.
            Me.InvokeAsync("GetAgencyEligibles", New Object() {fiscalYearId}, Me.GetAgencyEligiblesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetAgencyEligiblesCompleted only when a handler is attached, passing along the
        ''' error and cancellation state as well as the result.
        ''' </summary>
        Private Sub OnGetAgencyEligiblesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAgencyEligiblesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAgencyEligiblesCompleted(Me, New GetAgencyEligiblesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GetFiscalYears", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetFiscalYears() As String
            ' A parameterless operation still needs an argument array, so an empty one is passed;
            ' New Object(-1) {} declares zero elements, not one.
            Dim results() As Object = Me.Invoke("GetFiscalYears", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFiscalYears(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The empty array must match the zero parameters of GetFiscalYears, or serialization
            ' of the request will not line up with the method signature.
            Return Me.BeginInvoke("GetFiscalYears", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFiscalYears(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the fiscal years string from the first result slot once the background call
            ' ends.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFiscalYearsAsync()
            ' With no request arguments, the only thing to forward is the Nothing state object.
            Me.GetFiscalYearsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFiscalYearsAsync(ByVal userState As Object)
            ' Caches the fiscal years completion delegate the first time the event-based call is
            ' used.
            If (Me.GetFiscalYearsOperationCompleted Is Nothing) Then
                Me.GetFiscalYearsOperationCompleted = AddressOf Me.OnGetFiscalYearsOperationCompleted
            End If
            ' The request body carries no parameter elements, only the wrapped operation element
            ' itself.
            Me.InvokeAsync("GetFiscalYears", New Object(-1) {}, Me.GetFiscalYearsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The event is raised on the captured context, so a handler attached on a UI thread may
        ''' update controls directly.
        ''' </summary>
        Private Sub OnGetFiscalYearsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFiscalYearsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFiscalYearsCompleted(Me, New GetFiscalYearsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/SaveFiscalYear", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveFiscalYear(ByVal fiscalYearId As String) As String
            ' Sends one fiscal year identifier and returns whatever status string the server
            ' replies with; this method does not inspect that reply.
            Dim results() As Object = Me.Invoke("SaveFiscalYear", New Object() {fiscalYearId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveFiscalYear(ByVal fiscalYearId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The background form of the save; the fiscal year is not stored until the server
            ' processes the request, whichever path is used.
            Return Me.BeginInvoke("SaveFiscalYear", New Object() {fiscalYearId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveFiscalYear(ByVal asyncResult As System.IAsyncResult) As String
            ' Any failure of the save surfaces here as an exception, not as a special return
            ' value.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveFiscalYearAsync(ByVal fiscalYearId As String)
            ' Stateless convenience overload for the asynchronous save.
            Me.SaveFiscalYearAsync(fiscalYearId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveFiscalYearAsync(ByVal fiscalYearId As String, ByVal userState As Object)
            ' Binds the save completion handler once per instance.
            If (Me.SaveFiscalYearOperationCompleted Is Nothing) Then
                Me.SaveFiscalYearOperationCompleted = AddressOf Me.OnSaveFiscalYearOperationCompleted
            End If
            ' When the save finishes, the outcome reaches callers only through
            ' SaveFiscalYearCompleted, since this method returns nothing.
            Me.InvokeAsync("SaveFiscalYear", New Object() {fiscalYearId}, Me.SaveFiscalYearOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' A failed save is reported through the event args' Error property rather than thrown, so
        ''' handlers must check it.
        ''' </summary>
        Private Sub OnSaveFiscalYearOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveFiscalYearCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveFiscalYearCompleted(Me, New SaveFiscalYearCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/SaveClinicEligibles", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveClinicEligibles(ByVal clinicEligiblesItemsXml As String) As String
            ' The clinic eligibles XML travels as an ordinary string parameter, so its markup is
            ' escaped inside the SOAP envelope rather than inserted as raw XML.
            Dim results() As Object = Me.Invoke("SaveClinicEligibles", New Object() {clinicEligiblesItemsXml})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveClinicEligibles(ByVal clinicEligiblesItemsXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the same save without blocking; the XML string is captured in the argument
            ' array when the call starts.
            Return Me.BeginInvoke("SaveClinicEligibles", New Object() {clinicEligiblesItemsXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveClinicEligibles(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Extracts the server's reply string for the clinic eligibles save.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveClinicEligiblesAsync(ByVal clinicEligiblesItemsXml As String)
            ' Forwards the XML with no caller state.
            Me.SaveClinicEligiblesAsync(clinicEligiblesItemsXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveClinicEligiblesAsync(ByVal clinicEligiblesItemsXml As String, ByVal userState As Object)
            ' The save's completion delegate is created on first call and kept for reuse.
            If (Me.SaveClinicEligiblesOperationCompleted Is Nothing) Then
                Me.SaveClinicEligiblesOperationCompleted = AddressOf Me.OnSaveClinicEligiblesOperationCompleted
            End If
            ' Overlapping saves need distinct userState values so their completions can be told
            ' apart and are not rejected as duplicates.
            Me.InvokeAsync("SaveClinicEligibles", New Object() {clinicEligiblesItemsXml}, Me.SaveClinicEligiblesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handlers receive the server's reply string or the error through
        ''' SaveClinicEligiblesCompletedEventArgs.
        ''' </summary>
        Private Sub OnSaveClinicEligiblesOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveClinicEligiblesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveClinicEligiblesCompleted(Me, New SaveClinicEligiblesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/SaveAgencyEligibles", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveAgencyEligibles(ByVal AgencyEligiblesItemsXml As String) As String
            ' Mirrors the clinic save; the parameter name differs in case only, which does not
            ' change argument order or the request layout.
            Dim results() As Object = Me.Invoke("SaveAgencyEligibles", New Object() {AgencyEligiblesItemsXml})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveAgencyEligibles(ByVal AgencyEligiblesItemsXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the agency eligibles save in the background and returns an IAsyncResult for
            ' EndSaveAgencyEligibles.
            Return Me.BeginInvoke("SaveAgencyEligibles", New Object() {AgencyEligiblesItemsXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveAgencyEligibles(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the agency eligibles save finishes, then returns its reply or rethrows
            ' its failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveAgencyEligiblesAsync(ByVal AgencyEligiblesItemsXml As String)
            ' Supplies Nothing as the state object and defers to the full overload.
            Me.SaveAgencyEligiblesAsync(AgencyEligiblesItemsXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveAgencyEligiblesAsync(ByVal AgencyEligiblesItemsXml As String, ByVal userState As Object)
            ' Ensures the completion delegate exists before InvokeAsync needs it.
            If (Me.SaveAgencyEligiblesOperationCompleted Is Nothing) Then
                Me.SaveAgencyEligiblesOperationCompleted = AddressOf Me.OnSaveAgencyEligiblesOperationCompleted
            End If
            ' The single XML argument is sent as the only child element of the request.
            Me.InvokeAsync("SaveAgencyEligibles", New Object() {AgencyEligiblesItemsXml}, Me.SaveAgencyEligiblesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Dropped when no handler is attached, like the other completion handlers in this class.
        ''' </summary>
        Private Sub OnSaveAgencyEligiblesOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveAgencyEligiblesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveAgencyEligiblesCompleted(Me, New SaveAgencyEligiblesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GetCountyEstimates", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetCountyEstimates(ByVal fiscalYearId As String) As String
            ' Fetches county estimates for one fiscal year as a single string reply.
            Dim results() As Object = Me.Invoke("GetCountyEstimates", New Object() {fiscalYearId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetCountyEstimates(ByVal fiscalYearId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of the county estimates request; the callback and state are passed
            ' through to the IAsyncResult.
            Return Me.BeginInvoke("GetCountyEstimates", New Object() {fiscalYearId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetCountyEstimates(ByVal asyncResult As System.IAsyncResult) As String
            ' Retrieves the county estimates string from the finished call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCountyEstimatesAsync(ByVal fiscalYearId As String)
            ' Defaults the caller state to Nothing.
            Me.GetCountyEstimatesAsync(fiscalYearId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCountyEstimatesAsync(ByVal fiscalYearId As String, ByVal userState As Object)
            ' One cached delegate serves every county estimates request made on this instance.
            If (Me.GetCountyEstimatesOperationCompleted Is Nothing) Then
                Me.GetCountyEstimatesOperationCompleted = AddressOf Me.OnGetCountyEstimatesOperationCompleted
            End If
            ' Completion is posted back through OnGetCountyEstimatesOperationCompleted on the
            ' caller's captured context.
            Me.InvokeAsync("GetCountyEstimates", New Object() {fiscalYearId}, Me.GetCountyEstimatesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the generic completion data in GetCountyEstimatesCompletedEventArgs before raising
        ''' the event.
        ''' </summary>
        Private Sub OnGetCountyEstimatesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCountyEstimatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCountyEstimatesCompleted(Me, New GetCountyEstimatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GetMunicipalityEstimates", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetMunicipalityEstimates(ByVal fiscalYearId As String) As String
            ' Same pattern as the county request, addressed to the municipality operation by name
            ' and SOAP action.
            Dim results() As Object = Me.Invoke("GetMunicipalityEstimates", New Object() {fiscalYearId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMunicipalityEstimates(ByVal fiscalYearId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the municipality estimates request without blocking the calling thread.
            Return Me.BeginInvoke("GetMunicipalityEstimates", New Object() {fiscalYearId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMunicipalityEstimates(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the municipality estimates string, or rethrows the error recorded on the
            ' finished call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMunicipalityEstimatesAsync(ByVal fiscalYearId As String)
            ' Forwards with no caller state.
            Me.GetMunicipalityEstimatesAsync(fiscalYearId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMunicipalityEstimatesAsync(ByVal fiscalYearId As String, ByVal userState As Object)
            ' Lazily creates the municipality completion delegate.
            If (Me.GetMunicipalityEstimatesOperationCompleted Is Nothing) Then
                Me.GetMunicipalityEstimatesOperationCompleted = AddressOf Me.OnGetMunicipalityEstimatesOperationCompleted
            End If
            ' The fiscal year identifier is the only request element for this operation.
            Me.InvokeAsync("GetMunicipalityEstimates", New Object() {fiscalYearId}, Me.GetMunicipalityEstimatesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetMunicipalityEstimatesCompleted only if someone is listening.
        ''' </summary>
        Private Sub OnGetMunicipalityEstimatesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMunicipalityEstimatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMunicipalityEstimatesCompleted(Me, New GetMunicipalityEstimatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/SaveCountyMunicipalityCaseload", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveCountyMunicipalityCaseload(ByVal municipalityEstimatesXml As String, ByVal countyEstimatesXml As String) As String
            ' Both XML strings go in one request, municipality first and county second; swapping
            ' them would bind each document to the wrong server parameter.
            Dim results() As Object = Me.Invoke("SaveCountyMunicipalityCaseload", New Object() {municipalityEstimatesXml, countyEstimatesXml})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveCountyMunicipalityCaseload(ByVal municipalityEstimatesXml As String, ByVal countyEstimatesXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Keeps the same two-argument order as the synchronous call when starting the
            ' background save.
            Return Me.BeginInvoke("SaveCountyMunicipalityCaseload", New Object() {municipalityEstimatesXml, countyEstimatesXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveCountyMunicipalityCaseload(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the combined save's reply string after the background call completes.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveCountyMunicipalityCaseloadAsync(ByVal municipalityEstimatesXml As String, ByVal countyEstimatesXml As String)
            ' Passes both XML strings through in order, with a Nothing state object.
            Me.SaveCountyMunicipalityCaseloadAsync(municipalityEstimatesXml, countyEstimatesXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveCountyMunicipalityCaseloadAsync(ByVal municipalityEstimatesXml As String, ByVal countyEstimatesXml As String, ByVal userState As Object)
            ' Points the cached delegate at OnSaveCountyMunicipalityCaseloadOperationCompleted the
            ' first time this save runs asynchronously.
            If (Me.SaveCountyMunicipalityCaseloadOperationCompleted Is Nothing) Then
                Me.SaveCountyMunicipalityCaseloadOperationCompleted = AddressOf Me.OnSaveCountyMunicipalityCaseloadOperationCompleted
            End If
            ' Sends both estimate documents together in one asynchronous request, in the same
            ' order as the other two paths.
            Me.InvokeAsync("SaveCountyMunicipalityCaseload", New Object() {municipalityEstimatesXml, countyEstimatesXml}, Me.SaveCountyMunicipalityCaseloadOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
