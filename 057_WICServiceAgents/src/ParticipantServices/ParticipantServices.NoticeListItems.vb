' A SOAP client for participant and clinic operations of a remote web service. Each operation
' comes in up to three calling styles: a blocking call, a Begin/End pair using IAsyncResult, and
' an XxxAsync method that reports its result through an XxxCompleted event. Every style passes the
' same operation name string and a positional Object array to the SoapHttpClientProtocol base,
' which serializes the request, sends it and returns the response values as an array. The event
' style keeps one completion delegate per operation in a field of the instance, created on first
' use and reused afterwards.
Option Strict On
Option Explicit On


Namespace ParticipantServices
    
    Partial Public Class ParticipantServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as userState, so a completion handler cannot
        ''' use UserState to tell this call apart from other EBTResetPin calls in flight.
        ''' </summary>
        Public Overloads Sub EBTResetPinAsync(ByVal dsXML As String, ByVal clinicId As String, ByVal agencyId As String, ByVal isComplianceBuy As Boolean, ByVal isPinReset As Boolean)
            Me.EBTResetPinAsync(dsXML, clinicId, agencyId, isComplianceBuy, isPinReset, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based asynchronous call: it returns at once, and the outcome arrives later through
        ''' OnEBTResetPinOperationCompleted and then the EBTResetPinCompleted event.
        ''' </summary>
        Public Overloads Sub EBTResetPinAsync(ByVal dsXML As String, ByVal clinicId As String, ByVal agencyId As String, ByVal isComplianceBuy As Boolean, ByVal isPinReset As Boolean, ByVal userState As Object)
            ' The delegate is built only on the first async call of this instance; later calls
            ' reuse the stored one instead of allocating a new delegate each time.
            If (Me.EBTResetPinOperationCompleted Is Nothing) Then
                Me.EBTResetPinOperationCompleted = AddressOf Me.OnEBTResetPinOperationCompleted
            End If
            ' The Object array is positional and must list the values in the order of the service
            ' method's parameters, here five values ending with the two Booleans. The string
            ' "EBTResetPin" names a method of this class whose SOAP attributes the base class
            ' reads to build the request.
            Me.InvokeAsync("EBTResetPin", New Object() {dsXML, clinicId, agencyId, isComplianceBuy, isPinReset}, Me.EBTResetPinOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Callback handed to InvokeAsync; arg is the InvokeCompletedEventArgs that the base class
        ''' produces when the call ends, whether it succeeded, failed or was cancelled.
        ''' </summary>
        Private Sub OnEBTResetPinOperationCompleted(ByVal arg As Object)
            ' EBTResetPinCompletedEvent is the backing field of the EBTResetPinCompleted event and
            ' is Nothing while no handler is attached; in that case the result, including any
            ' error, is not passed on to anyone.
            If (Not (Me.EBTResetPinCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied into the operation's own
                ' event args type, so handlers receive the same four pieces of information as the
                ' base class reported.
                RaiseEvent EBTResetPinCompleted(Me, New EBTResetPinCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Document/literal with Wrapped parameter style: the two arguments are sent as child
        ''' elements of one element named after the operation, and the response arrives wrapped the
        ''' same way.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetClinicCaseLoad", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetClinicCaseLoad(ByVal AgencyId As String, ByVal ClinicId As String) As String
            ' Invoke returns the response values in order, with the return value first, which is
            ' why element 0 is read.
            Dim results() As Object = Me.Invoke("GetClinicCaseLoad", New Object() {AgencyId, ClinicId})
            ' With Option Strict On the Object must be converted explicitly; a Nothing result
            ' converts to a Nothing String rather than failing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin half of the IAsyncResult pattern. It carries no SOAP attributes of its own:
        ''' passing the name "GetClinicCaseLoad" makes the base class use the attributes on
        ''' GetClinicCaseLoad. The callback and asyncState go back to the caller unchanged through
        ''' the returned IAsyncResult.
        ''' </summary>
        Public Function BeginGetClinicCaseLoad(ByVal AgencyId As String, ByVal ClinicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetClinicCaseLoad", New Object() {AgencyId, ClinicId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must be given the IAsyncResult from BeginGetClinicCaseLoad. It blocks until that call
        ''' ends and rethrows any error the call raised, so errors show up here and not in Begin.
        ''' </summary>
        Public Function EndGetClinicCaseLoad(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Shorthand that starts the call with no userState.
        ''' </summary>
        Public Overloads Sub GetClinicCaseLoadAsync(ByVal AgencyId As String, ByVal ClinicId As String)
            Me.GetClinicCaseLoadAsync(AgencyId, ClinicId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call without blocking; the result comes back through
        ''' GetClinicCaseLoadCompleted, carrying the userState given here.
        ''' </summary>
        Public Overloads Sub GetClinicCaseLoadAsync(ByVal AgencyId As String, ByVal ClinicId As String, ByVal userState As Object)
            ' Lazily binds the completion delegate once per instance, so every later
            ' GetClinicCaseLoadAsync call shares it.
            If (Me.GetClinicCaseLoadOperationCompleted Is Nothing) Then
                Me.GetClinicCaseLoadOperationCompleted = AddressOf Me.OnGetClinicCaseLoadOperationCompleted
            End If
            ' The argument order, AgencyId and then ClinicId, matches the blocking and Begin
            ' versions and must stay the same as in them.
            Me.InvokeAsync("GetClinicCaseLoad", New Object() {AgencyId, ClinicId}, Me.GetClinicCaseLoadOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the async call finishes and turns the base class's generic completion args
        ''' into GetClinicCaseLoadCompletedEventArgs.
        ''' </summary>
        Private Sub OnGetClinicCaseLoadOperationCompleted(ByVal arg As Object)
            ' Without a subscriber nothing is raised, so a caller that wants either the case load
            ' string or the error must attach a handler before calling GetClinicCaseLoadAsync.
            If (Not (Me.GetClinicCaseLoadCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetClinicCaseLoadCompleted(Me, New GetClinicCaseLoadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the other operations, the return type is Object, so the response value is passed
        ''' to the caller without any conversion.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveClinicCaseLoad", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveClinicCaseLoad(ByVal CliniccaseLoad As String) As Object
            ' The case load is sent as a single string argument, so the request carries exactly
            ' one parameter element.
            Dim results() As Object = Me.Invoke("SaveClinicCaseLoad", New Object() {CliniccaseLoad})
            ' No CType here: the caller receives whatever object the deserializer produced for the
            ' response, or Nothing.
            Return results(0)
        End Function
        
        ''' <summary>
        ''' Same operation name as the blocking call, so this request is built from the
        ''' SaveClinicCaseLoad attributes.
        ''' </summary>
        Public Function BeginSaveClinicCaseLoad(ByVal CliniccaseLoad As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveClinicCaseLoad", New Object() {CliniccaseLoad}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the matching Begin call finishes and returns element 0 unconverted, as
        ''' SaveClinicCaseLoad does.
        ''' </summary>
        Public Function EndSaveClinicCaseLoad(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return results(0)
        End Function
        
        ''' <summary>
        ''' Starts the save with no userState attached.
        ''' </summary>
        Public Overloads Sub SaveClinicCaseLoadAsync(ByVal CliniccaseLoad As String)
            Me.SaveClinicCaseLoadAsync(CliniccaseLoad, Nothing)
        End Sub
        
        ''' <summary>
        ''' The save runs in the background; completion is reported only through
        ''' SaveClinicCaseLoadCompleted.
        ''' </summary>
        Public Overloads Sub SaveClinicCaseLoadAsync(ByVal CliniccaseLoad As String, ByVal userState As Object)
            ' Same create-once delegate rule as the other operations: the field is filled on first
            ' use and read on every later call.
            If (Me.SaveClinicCaseLoadOperationCompleted Is Nothing) Then
                Me.SaveClinicCaseLoadOperationCompleted = AddressOf Me.OnSaveClinicCaseLoadOperationCompleted
            End If
            ' The argument array has one element, matching the single parameter of
            ' SaveClinicCaseLoad.
            Me.InvokeAsync("SaveClinicCaseLoad", New Object() {CliniccaseLoad}, Me.SaveClinicCaseLoadOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the base class result in SaveClinicCaseLoadCompletedEventArgs before raising the
        ''' event.
        ''' </summary>
        Private Sub OnSaveClinicCaseLoadOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveClinicCaseLoadCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Because Error and Cancelled are copied as well, a handler must check them before
                ' it reads the result.
                RaiseEvent SaveClinicCaseLoadCompleted(Me, New SaveClinicCaseLoadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The two Date parameters are serialized as XML date-time values, and the clinic id array
        ''' becomes a repeated list of string elements inside the request.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetCheckPickupListItems", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCheckPickupListItems(ByVal selectedClinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal agencyID As String) As String
            ' The four values go in the order selectedClinicIds, fromDate, toDate, agencyID;
            ' swapping the two dates here would send a reversed range without any compile-time
            ' error, since both are Date.
            Dim results() As Object = Me.Invoke("GetCheckPickupListItems", New Object() {selectedClinicIds, fromDate, toDate, agencyID})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin half for the check pickup list; it reuses the attributes of
        ''' GetCheckPickupListItems through the name string.
        ''' </summary>
        Public Function BeginGetCheckPickupListItems(ByVal selectedClinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal agencyID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCheckPickupListItems", New Object() {selectedClinicIds, fromDate, toDate, agencyID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pair with the IAsyncResult from BeginGetCheckPickupListItems; errors from the call are
        ''' raised here.
        ''' </summary>
        Public Function EndGetCheckPickupListItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the check pickup list request with no userState.
        ''' </summary>
        Public Overloads Sub GetCheckPickupListItemsAsync(ByVal selectedClinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal agencyID As String)
            Me.GetCheckPickupListItemsAsync(selectedClinicIds, fromDate, toDate, agencyID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking variant; the resulting string arrives in GetCheckPickupListItemsCompleted.
        ''' </summary>
        Public Overloads Sub GetCheckPickupListItemsAsync(ByVal selectedClinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal agencyID As String, ByVal userState As Object)
            ' The completion delegate is created once and stored, then reused by later calls of
            ' this operation.
            If (Me.GetCheckPickupListItemsOperationCompleted Is Nothing) Then
                Me.GetCheckPickupListItemsOperationCompleted = AddressOf Me.OnGetCheckPickupListItemsOperationCompleted
            End If
            ' Keep this array in the same order as the blocking call, because the base class maps
            ' it to parameters by position.
            Me.InvokeAsync("GetCheckPickupListItems", New Object() {selectedClinicIds, fromDate, toDate, agencyID}, Me.GetCheckPickupListItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the base class completion args into GetCheckPickupListItemsCompletedEventArgs
        ''' for subscribers.
        ''' </summary>
        Private Sub OnGetCheckPickupListItemsOperationCompleted(ByVal arg As Object)
            ' The event fires only when at least one handler is attached; otherwise the outcome is
            ' dropped.
            If (Not (Me.GetCheckPickupListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCheckPickupListItemsCompleted(Me, New GetCheckPickupListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same document/literal wrapped binding as the other list operations, with the same four
        ''' parameters as GetCheckPickupListItems but a different operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetPendingTerminationNoticeListItems", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetPendingTerminationNoticeListItems(ByVal selectedClinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal agencyID As String) As String
            ' The positional arguments match the parameter list of
            ' GetPendingTerminationNoticeListItems, with the date range passed as fromDate then
            ' toDate.
            Dim results() As Object = Me.Invoke("GetPendingTerminationNoticeListItems", New Object() {selectedClinicIds, fromDate, toDate, agencyID})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin half; the name string links it to the attributes of
        ''' GetPendingTerminationNoticeListItems.
        ''' </summary>
        Public Function BeginGetPendingTerminationNoticeListItems(ByVal selectedClinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal agencyID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPendingTerminationNoticeListItems", New Object() {selectedClinicIds, fromDate, toDate, agencyID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the matching Begin call ends, then converts element 0 to String.
        ''' </summary>
        Public Function EndGetPendingTerminationNoticeListItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the pending termination notice request without a userState.
        ''' </summary>
        Public Overloads Sub GetPendingTerminationNoticeListItemsAsync(ByVal selectedClinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal agencyID As String)
            Me.GetPendingTerminationNoticeListItemsAsync(selectedClinicIds, fromDate, toDate, agencyID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking variant; the result is delivered through
        ''' GetPendingTerminationNoticeListItemsCompleted.
        ''' </summary>
        Public Overloads Sub GetPendingTerminationNoticeListItemsAsync(ByVal selectedClinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal agencyID As String, ByVal userState As Object)
            ' The delegate is stored on first use so repeated calls do not rebuild it.
            If (Me.GetPendingTerminationNoticeListItemsOperationCompleted Is Nothing) Then
                Me.GetPendingTerminationNoticeListItemsOperationCompleted = AddressOf Me.OnGetPendingTerminationNoticeListItemsOperationCompleted
            End If
            ' The array order must stay aligned with the blocking call; the base class assigns
            ' values to parameters by position only.
            Me.InvokeAsync("GetPendingTerminationNoticeListItems", New Object() {selectedClinicIds, fromDate, toDate, agencyID}, Me.GetPendingTerminationNoticeListItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for the pending termination notice call, run with the base class's
        ''' InvokeCompletedEventArgs.
        ''' </summary>
        Private Sub OnGetPendingTerminationNoticeListItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPendingTerminationNoticeListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the raw results array, error, cancel flag and userState to
                ' GetPendingTerminationNoticeListItemsCompletedEventArgs.
                RaiseEvent GetPendingTerminationNoticeListItemsCompleted(Me, New GetPendingTerminationNoticeListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes two string arrays and no dates; each array is serialized as its own list element
        ''' inside the wrapped request.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetHouseholdAddressLabels", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetHouseholdAddressLabels(ByVal selectedClinicIds() As String, ByVal selectedWicCategories() As String) As String
            ' Clinic ids come first and WIC categories second; both are String(), so swapping them
            ' compiles but sends each list under the other's name.
            Dim results() As Object = Me.Invoke("GetHouseholdAddressLabels", New Object() {selectedClinicIds, selectedWicCategories})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin half for the address labels; it uses the attributes of GetHouseholdAddressLabels.
        ''' </summary>
        Public Function BeginGetHouseholdAddressLabels(ByVal selectedClinicIds() As String, ByVal selectedWicCategories() As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetHouseholdAddressLabels", New Object() {selectedClinicIds, selectedWicCategories}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the label string once the call started by BeginGetHouseholdAddressLabels has
        ''' finished.
        ''' </summary>
        Public Function EndGetHouseholdAddressLabels(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the label request without a userState.
        ''' </summary>
        Public Overloads Sub GetHouseholdAddressLabelsAsync(ByVal selectedClinicIds() As String, ByVal selectedWicCategories() As String)
            Me.GetHouseholdAddressLabelsAsync(selectedClinicIds, selectedWicCategories, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking variant; the label string arrives through
        ''' GetHouseholdAddressLabelsCompleted.
        ''' </summary>
        Public Overloads Sub GetHouseholdAddressLabelsAsync(ByVal selectedClinicIds() As String, ByVal selectedWicCategories() As String, ByVal userState As Object)
            If (Me.GetHouseholdAddressLabelsOperationCompleted Is Nothing) Then
                Me.GetHouseholdAddressLabelsOperationCompleted = AddressOf Me.OnGetHouseholdAddressLabelsOperationCompleted
            End If
            ' Same two-element array in the same order as the blocking and Begin versions.
            Me.InvokeAsync("GetHouseholdAddressLabels", New Object() {selectedClinicIds, selectedWicCategories}, Me.GetHouseholdAddressLabelsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetHouseholdAddressLabelsCompleted only when a handler is attached, with the base
        ''' class results repackaged.
        ''' </summary>
        Private Sub OnGetHouseholdAddressLabelsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetHouseholdAddressLabelsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetHouseholdAddressLabelsCompleted(Me, New GetHouseholdAddressLabelsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action string is split into two literals joined with &amp;. Constant strings are
        ''' folded at compile time, so the attribute sees one string, and the joined text must still
        ''' spell the operation exactly.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetNonParticipationRemainderNoticeListI" & _
            "tems", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetNonParticipationRemainderNoticeListItems(ByVal selectedClinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal AgencyID As String) As String
            ' The name given to Invoke is a single unbroken literal and must equal the method name
            ' declared below, otherwise the base class cannot find its SOAP attributes.
            Dim results() As Object = Me.Invoke("GetNonParticipationRemainderNoticeListItems", New Object() {selectedClinicIds, fromDate, toDate, AgencyID})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin half for the non-participation notice list, carrying the same four values as the
        ''' blocking call.
        ''' </summary>
        Public Function BeginGetNonParticipationRemainderNoticeListItems(ByVal selectedClinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal AgencyID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetNonParticipationRemainderNoticeListItems", New Object() {selectedClinicIds, fromDate, toDate, AgencyID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the matching Begin call ends and returns the response string, rethrowing
        ''' any error.
        ''' </summary>
        Public Function EndGetNonParticipationRemainderNoticeListItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the non-participation notice request with no userState.
        ''' </summary>
        Public Overloads Sub GetNonParticipationRemainderNoticeListItemsAsync(ByVal selectedClinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal AgencyID As String)
            Me.GetNonParticipationRemainderNoticeListItemsAsync(selectedClinicIds, fromDate, toDate, AgencyID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking variant that reports through
        ''' GetNonParticipationRemainderNoticeListItemsCompleted.
        ''' </summary>
        Public Overloads Sub GetNonParticipationRemainderNoticeListItemsAsync(ByVal selectedClinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal AgencyID As String, ByVal userState As Object)
            ' The completion delegate is created once per instance and kept for later calls.
            If (Me.GetNonParticipationRemainderNoticeListItemsOperationCompleted Is Nothing) Then
                Me.GetNonParticipationRemainderNoticeListItemsOperationCompleted = AddressOf Me.OnGetNonParticipationRemainderNoticeListItemsOperationCompleted
            End If
            ' Keep this positional order in step with the synchronous method's parameters.
            Me.InvokeAsync("GetNonParticipationRemainderNoticeListItems", New Object() {selectedClinicIds, fromDate, toDate, AgencyID}, Me.GetNonParticipationRemainderNoticeListItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Repackages the base class outcome into
        ''' GetNonParticipationRemainderNoticeListItemsCompletedEventArgs.
        ''' </summary>
        Private Sub OnGetNonParticipationRemainderNoticeListItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetNonParticipationRemainderNoticeListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetNonParticipationRemainderNoticeListItemsCompleted(Me, New GetNonParticipationRemainderNoticeListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Two parameters only, a clinic id array and one agency id, with no date range.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetPendingCertificationListItems", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetPendingCertificationListItems(ByVal selectedClinicIds() As String, ByVal agencyId As String) As String
            ' The array has two elements, in the order of the method's parameters.
            Dim results() As Object = Me.Invoke("GetPendingCertificationListItems", New Object() {selectedClinicIds, agencyId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin half; the name string links it to the attributes of
        ''' GetPendingCertificationListItems.
        ''' </summary>
        Public Function BeginGetPendingCertificationListItems(ByVal selectedClinicIds() As String, ByVal agencyId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPendingCertificationListItems", New Object() {selectedClinicIds, agencyId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the pending certification list once the paired Begin call completes; errors from
        ''' the call are raised here.
        ''' </summary>
        Public Function EndGetPendingCertificationListItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the pending certification request without a userState.
        ''' </summary>
        Public Overloads Sub GetPendingCertificationListItemsAsync(ByVal selectedClinicIds() As String, ByVal agencyId As String)
            Me.GetPendingCertificationListItemsAsync(selectedClinicIds, agencyId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking variant; the result arrives through
        ''' GetPendingCertificationListItemsCompleted.
        ''' </summary>
        Public Overloads Sub GetPendingCertificationListItemsAsync(ByVal selectedClinicIds() As String, ByVal agencyId As String, ByVal userState As Object)
            If (Me.GetPendingCertificationListItemsOperationCompleted Is Nothing) Then
                Me.GetPendingCertificationListItemsOperationCompleted = AddressOf Me.OnGetPendingCertificationListItemsOperationCompleted
            End If
            ' Same two values, same order, as the blocking call.
            Me.InvokeAsync("GetPendingCertificationListItems", New Object() {selectedClinicIds, agencyId}, Me.GetPendingCertificationListItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetPendingCertificationListItemsCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnGetPendingCertificationListItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPendingCertificationListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPendingCertificationListItemsCompleted(Me, New GetPendingCertificationListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the other dated list calls, the last parameter is stateWicId rather than an
        ''' agency id. The operation name appears in the attribute and in every Invoke call, and
        ''' each occurrence must stay spelled identically.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetCertificationIneligibiliyNotices", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetCertificationIneligibiliyNotices(ByVal selectedClinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal stateWicId As String) As String
            ' Four positional values: clinic ids, the date range, then stateWicId.
            Dim results() As Object = Me.Invoke("GetCertificationIneligibiliyNotices", New Object() {selectedClinicIds, fromDate, toDate, stateWicId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin half; "GetCertificationIneligibiliyNotices" must match the synchronous method's
        ''' name exactly for the base class to find its binding.
        ''' </summary>
        Public Function BeginGetCertificationIneligibiliyNotices(ByVal selectedClinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCertificationIneligibiliyNotices", New Object() {selectedClinicIds, fromDate, toDate, stateWicId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the paired Begin call finishes and converts element 0 to String.
        ''' </summary>
        Public Function EndGetCertificationIneligibiliyNotices(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the ineligibility notice request with no userState.
        ''' </summary>
        Public Overloads Sub GetCertificationIneligibiliyNoticesAsync(ByVal selectedClinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal stateWicId As String)
            Me.GetCertificationIneligibiliyNoticesAsync(selectedClinicIds, fromDate, toDate, stateWicId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking variant reported through GetCertificationIneligibiliyNoticesCompleted.
        ''' </summary>
        Public Overloads Sub GetCertificationIneligibiliyNoticesAsync(ByVal selectedClinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal stateWicId As String, ByVal userState As Object)
            If (Me.GetCertificationIneligibiliyNoticesOperationCompleted Is Nothing) Then
                Me.GetCertificationIneligibiliyNoticesOperationCompleted = AddressOf Me.OnGetCertificationIneligibiliyNoticesOperationCompleted
            End If
            ' Array order matches the synchronous parameters, with stateWicId last.
            Me.InvokeAsync("GetCertificationIneligibiliyNotices", New Object() {selectedClinicIds, fromDate, toDate, stateWicId}, Me.GetCertificationIneligibiliyNoticesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Repackages the completion args into
        ''' GetCertificationIneligibiliyNoticesCompletedEventArgs when a subscriber exists.
        ''' </summary>
        Private Sub OnGetCertificationIneligibiliyNoticesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCertificationIneligibiliyNoticesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCertificationIneligibiliyNoticesCompleted(Me, New GetCertificationIneligibiliyNoticesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends one string and expects a string back, converting the response value as the list
        ''' operations do.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveHealthFacility", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveHealthFacility(ByVal healthFacility As String) As String
            ' The single argument becomes the only child element of the wrapped request.
            Dim results() As Object = Me.Invoke("SaveHealthFacility", New Object() {healthFacility})
            ' A Nothing response converts to a Nothing String rather than raising an error.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin half for the save; the name string ties it to the attributes of
        ''' SaveHealthFacility.
        ''' </summary>
        Public Function BeginSaveHealthFacility(ByVal healthFacility As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveHealthFacility", New Object() {healthFacility}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pair with the IAsyncResult from BeginSaveHealthFacility; any error from the save
        ''' surfaces here.
        ''' </summary>
        Public Function EndSaveHealthFacility(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the save with no userState, so handlers cannot use UserState to tell concurrent
        ''' saves apart.
        ''' </summary>
        Public Overloads Sub SaveHealthFacilityAsync(ByVal healthFacility As String)
            Me.SaveHealthFacilityAsync(healthFacility, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking save; its outcome is meant to reach callers through the completion delegate
        ''' stored below.
        ''' </summary>
        Public Overloads Sub SaveHealthFacilityAsync(ByVal healthFacility As String, ByVal userState As Object)
            ' The delegate is assigned from OnSaveHealthFacilityOperationCompleted only when the
            ' field is still Nothing, so it is bound once per instance.
            If (Me.SaveHealthFacilityOperationCompleted Is Nothing) Then
                Me.SaveHealthFacilityOperationCompleted = AddressOf Me.OnSaveHealthFacilityOperationCompleted
            End If
            ' Passes the stored delegate to InvokeAsync; the base class calls it when the save
            ' finishes, fails or is cancelled.
            Me.InvokeAsync("SaveHealthFacility", New Object() {healthFacility}, Me.SaveHealthFacilityOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
