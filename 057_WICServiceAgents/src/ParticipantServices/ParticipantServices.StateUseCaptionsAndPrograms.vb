' Client calls to a remote SOAP service that saves and deletes health facilities, income
' eligibility amounts and medical homes, saves state use captions, reads state use captions and
' codes, and saves, deletes or edits programs. Every argument and every return value is a string,
' and several are named as XML. Each operation has a blocking call, a Begin/End pair and an
' event-based Async form that reports back through a private completion handler and a public
' event. The instance keeps one cached completion delegate per operation, so Async calls on one
' instance share that delegate. End must get the IAsyncResult that its matching Begin returned.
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
        ''' Completion path for the event-based SaveHealthFacility call. InvokeAsync runs it through
        ''' the synchronization context captured when the call started, and it turns the base
        ''' class's generic result into the operation-specific event.
        ''' </summary>
        Private Sub OnSaveHealthFacilityOperationCompleted(ByVal arg As Object)
            ' SaveHealthFacilityCompletedEvent is the backing field Visual Basic creates for the
            ' SaveHealthFacilityCompleted event. It is Nothing while no handler is attached, so in
            ' that case no event-args object is built and the result is dropped.
            If (Not (Me.SaveHealthFacilityCompletedEvent) Is Nothing) Then
                ' InvokeAsync always hands its callback an InvokeCompletedEventArgs boxed as
                ' Object, so this cast matches what the base class sends.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through unchanged. On a
                ' failed or cancelled call, Error or Cancelled carries the outcome, and Results
                ' should not be relied on.
                RaiseEvent SaveHealthFacilityCompleted(Me, New SaveHealthFacilityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Document/literal wrapped binding: the argument is sent inside a wrapper element named
        ''' after the operation, under the request namespace. The SOAP action string here is what
        ''' the service uses to route the request. CompressionSoapExtension is also applied to this
        ''' method, as it is to every web method in the class.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveIncomeEligibilityAmount", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function SaveIncomeEligibilityAmount(ByVal incomeEligibilityAmount As String) As String
            ' Invoke finds this method's SOAP metadata by the name string, so that string must
            ' stay identical to the method name. The call blocks until the response arrives and
            ' throws if the service returns a fault or the transport fails.
            Dim results() As Object = Me.Invoke("SaveIncomeEligibilityAmount", New Object() {incomeEligibilityAmount})
            ' The first element of the results array is the return value, and out parameters would
            ' follow it. If the response carries no value, the element is Nothing and the method
            ' returns Nothing instead of throwing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking. The caller keeps the returned IAsyncResult and
        ''' passes it to EndSaveIncomeEligibilityAmount, either from the callback or later.
        ''' </summary>
        Public Function BeginSaveIncomeEligibilityAmount(ByVal incomeEligibilityAmount As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveIncomeEligibilityAmount", New Object() {incomeEligibilityAmount}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the request started by BeginSaveIncomeEligibilityAmount finishes. Any fault
        ''' or transport error from the call is raised here rather than in Begin.
        ''' </summary>
        Public Function EndSaveIncomeEligibilityAmount(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so completions from this overload cannot be told apart by
        ''' their state object.
        ''' </summary>
        Public Overloads Sub SaveIncomeEligibilityAmountAsync(ByVal incomeEligibilityAmount As String)
            Me.SaveIncomeEligibilityAmountAsync(incomeEligibilityAmount, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based form: the call returns at once, and the outcome arrives later through the
        ''' SaveIncomeEligibilityAmountCompleted event.
        ''' </summary>
        Public Overloads Sub SaveIncomeEligibilityAmountAsync(ByVal incomeEligibilityAmount As String, ByVal userState As Object)
            ' The completion delegate is created on the first Async call and then reused by every
            ' later call on this instance, so repeated calls do not allocate a new delegate.
            If (Me.SaveIncomeEligibilityAmountOperationCompleted Is Nothing) Then
                Me.SaveIncomeEligibilityAmountOperationCompleted = AddressOf Me.OnSaveIncomeEligibilityAmountOperationCompleted
            End If
            ' Errors from this call are not thrown to the caller. They come back in the Error
            ' property of the completion arguments.
            Me.InvokeAsync("SaveIncomeEligibilityAmount", New Object() {incomeEligibilityAmount}, Me.SaveIncomeEligibilityAmountOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs on the captured context after the SaveIncomeEligibilityAmount request finishes. It
        ''' raises the public event only when someone has subscribed.
        ''' </summary>
        Private Sub OnSaveIncomeEligibilityAmountOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveIncomeEligibilityAmountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState is the object given to SaveIncomeEligibilityAmountAsync, which lets a
                ' handler match a completion to its request when several are in flight.
                RaiseEvent SaveIncomeEligibilityAmountCompleted(Me, New SaveIncomeEligibilityAmountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The attribute order differs from SaveIncomeEligibilityAmount, but the order of
        ''' attributes has no effect on the binding.
        ''' </summary>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveMedicalHome", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveMedicalHome(ByVal medicalHome As String) As String
            ' Sends medicalHome as the single wrapped argument and waits. As with the other
            ' blocking calls, a SOAP fault surfaces as an exception.
            Dim results() As Object = Me.Invoke("SaveMedicalHome", New Object() {medicalHome})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The argument array is built in the same way as in SaveMedicalHome, so the request sent
        ''' asynchronously matches the blocking one.
        ''' </summary>
        Public Function BeginSaveMedicalHome(ByVal medicalHome As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveMedicalHome", New Object() {medicalHome}, callback, asyncState)
        End Function
        
        Public Function EndSaveMedicalHome(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Uses Nothing as userState and delegates to the two-argument overload.
        ''' </summary>
        Public Overloads Sub SaveMedicalHomeAsync(ByVal medicalHome As String)
            Me.SaveMedicalHomeAsync(medicalHome, Nothing)
        End Sub
        
        Public Overloads Sub SaveMedicalHomeAsync(ByVal medicalHome As String, ByVal userState As Object)
            ' Lazily caches the SaveMedicalHome completion delegate on first use.
            If (Me.SaveMedicalHomeOperationCompleted Is Nothing) Then
                Me.SaveMedicalHomeOperationCompleted = AddressOf Me.OnSaveMedicalHomeOperationCompleted
            End If
            Me.InvokeAsync("SaveMedicalHome", New Object() {medicalHome}, Me.SaveMedicalHomeOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveMedicalHomeOperationCompleted(ByVal arg As Object)
            ' Tests the backing field of the SaveMedicalHomeCompleted event, so with no
            ' subscribers the arguments object is never built.
            If (Not (Me.SaveMedicalHomeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveMedicalHomeCompleted(Me, New SaveMedicalHomeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The binding follows the same document/literal wrapped pattern and namespaces as the
        ''' other operations in this class.
        ''' </summary>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveStateUseCaption", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveStateUseCaption(ByVal stateUseCaption As String) As String
            ' Blocking save. The string result, or Nothing if the response carries no value, is
            ' returned as is, without checks.
            Dim results() As Object = Me.Invoke("SaveStateUseCaption", New Object() {stateUseCaption})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Pair with EndSaveStateUseCaption, passing this IAsyncResult.
        ''' </summary>
        Public Function BeginSaveStateUseCaption(ByVal stateUseCaption As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveStateUseCaption", New Object() {stateUseCaption}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any failure of the request started by BeginSaveStateUseCaption.
        ''' </summary>
        Public Function EndSaveStateUseCaption(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveStateUseCaptionAsync(ByVal stateUseCaption As String)
            Me.SaveStateUseCaptionAsync(stateUseCaption, Nothing)
        End Sub
        
        Public Overloads Sub SaveStateUseCaptionAsync(ByVal stateUseCaption As String, ByVal userState As Object)
            ' Creates the delegate only once per instance, so every later SaveStateUseCaptionAsync
            ' call reuses it.
            If (Me.SaveStateUseCaptionOperationCompleted Is Nothing) Then
                Me.SaveStateUseCaptionOperationCompleted = AddressOf Me.OnSaveStateUseCaptionOperationCompleted
            End If
            Me.InvokeAsync("SaveStateUseCaption", New Object() {stateUseCaption}, Me.SaveStateUseCaptionOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveStateUseCaptionOperationCompleted(ByVal arg As Object)
            ' With no handler on SaveStateUseCaptionCompleted, the finished call is discarded
            ' silently, including any error it carried.
            If (Not (Me.SaveStateUseCaptionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveStateUseCaptionCompleted(Me, New SaveStateUseCaptionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteHealthFacility", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function DeleteHealthFacility(ByVal healthFacility As String) As String
            ' The operation name string must stay equal to the method name DeleteHealthFacility,
            ' because Invoke uses it to find the SOAP metadata.
            Dim results() As Object = Me.Invoke("DeleteHealthFacility", New Object() {healthFacility})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginDeleteHealthFacility(ByVal healthFacility As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking delete. Completion is signalled through the callback and the returned
            ' IAsyncResult.
            Return Me.BeginInvoke("DeleteHealthFacility", New Object() {healthFacility}, callback, asyncState)
        End Function
        
        Public Function EndDeleteHealthFacility(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub DeleteHealthFacilityAsync(ByVal healthFacility As String)
            Me.DeleteHealthFacilityAsync(healthFacility, Nothing)
        End Sub
        
        Public Overloads Sub DeleteHealthFacilityAsync(ByVal healthFacility As String, ByVal userState As Object)
            ' Lazy, one-time delegate setup, the same pattern as for the save operations.
            If (Me.DeleteHealthFacilityOperationCompleted Is Nothing) Then
                Me.DeleteHealthFacilityOperationCompleted = AddressOf Me.OnDeleteHealthFacilityOperationCompleted
            End If
            Me.InvokeAsync("DeleteHealthFacility", New Object() {healthFacility}, Me.DeleteHealthFacilityOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteHealthFacilityOperationCompleted(ByVal arg As Object)
            ' Guard on the DeleteHealthFacilityCompleted backing field, so no arguments are built
            ' when nobody listens.
            If (Not (Me.DeleteHealthFacilityCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteHealthFacilityCompleted(Me, New DeleteHealthFacilityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteIncomeEligibilityAmount", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteIncomeEligibilityAmount(ByVal incomeEligibilityAmount As String) As String
            ' Sends incomeEligibilityAmount as the only wrapped argument, the same shape as the
            ' save of that item.
            Dim results() As Object = Me.Invoke("DeleteIncomeEligibilityAmount", New Object() {incomeEligibilityAmount})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginDeleteIncomeEligibilityAmount(ByVal incomeEligibilityAmount As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteIncomeEligibilityAmount", New Object() {incomeEligibilityAmount}, callback, asyncState)
        End Function
        
        Public Function EndDeleteIncomeEligibilityAmount(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits for completion if needed, then returns the raw results array.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub DeleteIncomeEligibilityAmountAsync(ByVal incomeEligibilityAmount As String)
            Me.DeleteIncomeEligibilityAmountAsync(incomeEligibilityAmount, Nothing)
        End Sub
        
        Public Overloads Sub DeleteIncomeEligibilityAmountAsync(ByVal incomeEligibilityAmount As String, ByVal userState As Object)
            ' The cached delegate points at OnDeleteIncomeEligibilityAmountOperationCompleted,
            ' which raises the matching event.
            If (Me.DeleteIncomeEligibilityAmountOperationCompleted Is Nothing) Then
                Me.DeleteIncomeEligibilityAmountOperationCompleted = AddressOf Me.OnDeleteIncomeEligibilityAmountOperationCompleted
            End If
            Me.InvokeAsync("DeleteIncomeEligibilityAmount", New Object() {incomeEligibilityAmount}, Me.DeleteIncomeEligibilityAmountOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteIncomeEligibilityAmountOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteIncomeEligibilityAmountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The service's reply reaches handlers through
                ' DeleteIncomeEligibilityAmountCompletedEventArgs, built from the unchanged
                ' Results array.
                RaiseEvent DeleteIncomeEligibilityAmountCompleted(Me, New DeleteIncomeEligibilityAmountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteMedicalHome", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteMedicalHome(ByVal medicalHome As String) As String
            ' Blocking delete of a medical home, which returns the service's string reply.
            Dim results() As Object = Me.Invoke("DeleteMedicalHome", New Object() {medicalHome})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginDeleteMedicalHome(ByVal medicalHome As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteMedicalHome", New Object() {medicalHome}, callback, asyncState)
        End Function
        
        Public Function EndDeleteMedicalHome(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub DeleteMedicalHomeAsync(ByVal medicalHome As String)
            ' Nothing as userState, so this overload's completions carry no caller state.
            Me.DeleteMedicalHomeAsync(medicalHome, Nothing)
        End Sub
        
        Public Overloads Sub DeleteMedicalHomeAsync(ByVal medicalHome As String, ByVal userState As Object)
            ' Created once and then reused by every DeleteMedicalHomeAsync call on this instance.
            If (Me.DeleteMedicalHomeOperationCompleted Is Nothing) Then
                Me.DeleteMedicalHomeOperationCompleted = AddressOf Me.OnDeleteMedicalHomeOperationCompleted
            End If
            Me.InvokeAsync("DeleteMedicalHome", New Object() {medicalHome}, Me.DeleteMedicalHomeOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteMedicalHomeOperationCompleted(ByVal arg As Object)
            ' Raises DeleteMedicalHomeCompleted only when at least one handler is attached.
            If (Not (Me.DeleteMedicalHomeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteMedicalHomeCompleted(Me, New DeleteMedicalHomeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetStateUseCaptions", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetStateUseCaptions() As String
            ' New Object(-1) {} declares an array whose upper bound is -1, which means zero
            ' elements, so the request body is an empty wrapper element with no arguments.
            Dim results() As Object = Me.Invoke("GetStateUseCaptions", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetStateUseCaptions(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same empty argument array is used here, since this operation takes no input.
            Return Me.BeginInvoke("GetStateUseCaptions", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetStateUseCaptions(ByVal asyncResult As System.IAsyncResult) As String
            ' The captions come back as a single string in the first result slot.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' No request arguments, so the only overload choice is whether to pass a userState. This
        ''' one passes Nothing.
        ''' </summary>
        Public Overloads Sub GetStateUseCaptionsAsync()
            Me.GetStateUseCaptionsAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetStateUseCaptionsAsync(ByVal userState As Object)
            If (Me.GetStateUseCaptionsOperationCompleted Is Nothing) Then
                Me.GetStateUseCaptionsOperationCompleted = AddressOf Me.OnGetStateUseCaptionsOperationCompleted
            End If
            ' Sends no arguments. The delegate set up just above delivers the reply to
            ' GetStateUseCaptionsCompleted handlers.
            Me.InvokeAsync("GetStateUseCaptions", New Object(-1) {}, Me.GetStateUseCaptionsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetStateUseCaptionsOperationCompleted(ByVal arg As Object)
            ' With no subscribers, the fetched captions are not passed on anywhere.
            If (Not (Me.GetStateUseCaptionsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetStateUseCaptionsCompleted(Me, New GetStateUseCaptionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetAllStateUseCodes", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllStateUseCodes() As String
            ' Takes no arguments and returns every code in one string from the first result slot.
            Dim results() As Object = Me.Invoke("GetAllStateUseCodes", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetAllStateUseCodes(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses an empty argument array, like GetAllStateUseCodes.
            Return Me.BeginInvoke("GetAllStateUseCodes", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetAllStateUseCodes(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetAllStateUseCodesAsync()
            Me.GetAllStateUseCodesAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetAllStateUseCodesAsync(ByVal userState As Object)
            ' Lazily caches the completion delegate, just as the other Async forms do.
            If (Me.GetAllStateUseCodesOperationCompleted Is Nothing) Then
                Me.GetAllStateUseCodesOperationCompleted = AddressOf Me.OnGetAllStateUseCodesOperationCompleted
            End If
            Me.InvokeAsync("GetAllStateUseCodes", New Object(-1) {}, Me.GetAllStateUseCodesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllStateUseCodesOperationCompleted(ByVal arg As Object)
            ' Guard on the GetAllStateUseCodesCompleted backing field, so no arguments are built
            ' without a listener.
            If (Not (Me.GetAllStateUseCodesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAllStateUseCodesCompleted(Me, New GetAllStateUseCodesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The only operation here with more than one argument. The four XML strings become four
        ''' child elements of the wrapper, in the order they are declared.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveProgram", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function SaveProgram(ByVal referralItemXML As String, ByVal clinicProgramLocationsXML As String, ByVal agencyProgramLocationsXML As String, ByVal programOrganizationsXML As String) As String
            ' The order of the array must match the parameter order of SaveProgram. Invoke maps
            ' values to elements by position, so swapping two entries would send each XML string
            ' under the wrong element name.
            Dim results() As Object = Me.Invoke("SaveProgram", New Object() {referralItemXML, clinicProgramLocationsXML, agencyProgramLocationsXML, programOrganizationsXML})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveProgram(ByVal referralItemXML As String, ByVal clinicProgramLocationsXML As String, ByVal agencyProgramLocationsXML As String, ByVal programOrganizationsXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Keeps the same four-element order as the blocking SaveProgram call.
            Return Me.BeginInvoke("SaveProgram", New Object() {referralItemXML, clinicProgramLocationsXML, agencyProgramLocationsXML, programOrganizationsXML}, callback, asyncState)
        End Function
        
        Public Function EndSaveProgram(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveProgramAsync(ByVal referralItemXML As String, ByVal clinicProgramLocationsXML As String, ByVal agencyProgramLocationsXML As String, ByVal programOrganizationsXML As String)
            ' Forwards all four XML strings unchanged and adds Nothing as userState.
            Me.SaveProgramAsync(referralItemXML, clinicProgramLocationsXML, agencyProgramLocationsXML, programOrganizationsXML, Nothing)
        End Sub
        
        Public Overloads Sub SaveProgramAsync(ByVal referralItemXML As String, ByVal clinicProgramLocationsXML As String, ByVal agencyProgramLocationsXML As String, ByVal programOrganizationsXML As String, ByVal userState As Object)
            If (Me.SaveProgramOperationCompleted Is Nothing) Then
                Me.SaveProgramOperationCompleted = AddressOf Me.OnSaveProgramOperationCompleted
            End If
            ' The argument order matches SaveProgram. The outcome, or any error, arrives through
            ' SaveProgramCompleted.
            Me.InvokeAsync("SaveProgram", New Object() {referralItemXML, clinicProgramLocationsXML, agencyProgramLocationsXML, programOrganizationsXML}, Me.SaveProgramOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveProgramOperationCompleted(ByVal arg As Object)
            ' Guard on the SaveProgramCompleted backing field, so with no handler the result is
            ' discarded.
            If (Not (Me.SaveProgramCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveProgramCompleted(Me, New SaveProgramCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteProgram", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function DeleteProgram(ByVal referralItemXml As String) As String
            ' Sends only the referral item XML, unlike SaveProgram, which also sends the three
            ' location and organization lists.
            Dim results() As Object = Me.Invoke("DeleteProgram", New Object() {referralItemXml})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginDeleteProgram(ByVal referralItemXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of DeleteProgram. Finish it with EndDeleteProgram.
            Return Me.BeginInvoke("DeleteProgram", New Object() {referralItemXml}, callback, asyncState)
        End Function
        
        Public Function EndDeleteProgram(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub DeleteProgramAsync(ByVal referralItemXml As String)
            Me.DeleteProgramAsync(referralItemXml, Nothing)
        End Sub
        
        Public Overloads Sub DeleteProgramAsync(ByVal referralItemXml As String, ByVal userState As Object)
            ' The delegate is created once and then shared by every later DeleteProgramAsync call
            ' on this instance.
            If (Me.DeleteProgramOperationCompleted Is Nothing) Then
                Me.DeleteProgramOperationCompleted = AddressOf Me.OnDeleteProgramOperationCompleted
            End If
            Me.InvokeAsync("DeleteProgram", New Object() {referralItemXml}, Me.DeleteProgramOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteProgramOperationCompleted(ByVal arg As Object)
            ' Raises DeleteProgramCompleted only when at least one handler is subscribed.
            If (Not (Me.DeleteProgramCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteProgramCompleted(Me, New DeleteProgramCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/EditProgram", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function EditProgram(ByVal referralItemXml As String) As String
            ' Sends a single referral item XML string and blocks for the string reply. Failures
            ' are thrown as for the other blocking calls.
            Dim results() As Object = Me.Invoke("EditProgram", New Object() {referralItemXml})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginEditProgram(ByVal referralItemXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Pair with EndEditProgram, passing the returned IAsyncResult.
            Return Me.BeginInvoke("EditProgram", New Object() {referralItemXml}, callback, asyncState)
        End Function
        
        Public Function EndEditProgram(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any fault from the request started by BeginEditProgram.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub EditProgramAsync(ByVal referralItemXml As String)
            ' Nothing as userState, forwarded to the two-argument overload.
            Me.EditProgramAsync(referralItemXml, Nothing)
        End Sub
        
        Public Overloads Sub EditProgramAsync(ByVal referralItemXml As String, ByVal userState As Object)
            ' On first use, caches a delegate to OnEditProgramOperationCompleted, which is then
            ' reused for later calls.
            If (Me.EditProgramOperationCompleted Is Nothing) Then
                Me.EditProgramOperationCompleted = AddressOf Me.OnEditProgramOperationCompleted
            End If
            ' Returns at once. The reply and any error are delivered through the cached completion
            ' delegate, not thrown here.
            Me.InvokeAsync("EditProgram", New Object() {referralItemXml}, Me.EditProgramOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
