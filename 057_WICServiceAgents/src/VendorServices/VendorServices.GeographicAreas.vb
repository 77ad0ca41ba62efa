' Client-side calls for a set of vendor SOAP web service operations: EBT notifications, compliance
' buys, and vendor geographic areas. Every call goes through the SoapHttpClientProtocol base
' class. An operation can have a blocking method that calls Invoke, a Begin/End pair for the
' IAsyncResult pattern, and an ...Async overload pair that calls InvokeAsync. The async path
' finishes in a private On...OperationCompleted handler, which raises the matching ...Completed
' event. The operation name string handed to the base class must equal the name of the proxy
' method that carries the SoapDocumentMethodAttribute, because the base class reads that method's
' attributes to build the request. Each ...OperationCompleted delegate field is created lazily on
' the first async call and then reused.
Imports Microsoft.VisualBasic
Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Web.UI
Imports WICServiceCommon

Namespace VendorServices
    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Starts GetEBTNotification without blocking and returns at once. userState comes back
        ''' unchanged in the completed event args, so a caller with several calls in flight can
        ''' match each result to its request.
        ''' </summary>
        Public Overloads Sub GetEBTNotificationAsync(ByVal userState As Object)
            ' The completion delegate is built only when the field is still Nothing. Later calls
            ' reuse the same delegate instead of allocating one per call.
            If (Me.GetEBTNotificationOperationCompleted Is Nothing) Then
                Me.GetEBTNotificationOperationCompleted = AddressOf Me.OnGetEBTNotificationOperationCompleted
            End If
            ' New Object(-1) {} is an empty array, because Visual Basic array bounds give the
            ' upper index: -1 means zero elements, which fits an operation with no parameters.
            ' InvokeAsync captures the current synchronization context, and the cached callback
            ' later runs through it.
            Me.InvokeAsync("GetEBTNotification", New Object(-1) {}, Me.GetEBTNotificationOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Runs once per finished GetEBTNotification async call, whether it succeeded, failed or
        ''' was cancelled. A failure arrives in invokeArgs.Error and is not thrown here.
        ''' </summary>
        Private Sub OnGetEBTNotificationOperationCompleted(ByVal arg As Object)
            ' GetEBTNotificationCompletedEvent is the backing field Visual Basic creates for the
            ' GetEBTNotificationCompleted event. It is Nothing while no handler is attached, and
            ' in that case the response is dropped without building any event args.
            If (Not (Me.GetEBTNotificationCompletedEvent) Is Nothing) Then
                ' The base class hands its completion data over as Object, so it is cast back to
                ' InvokeCompletedEventArgs to reach Results, Error, Cancelled and UserState.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is the raw array of values read from the response. The typed args object
                ' gets it unchanged, together with the error, the cancellation flag and the
                ' caller's userState.
                RaiseEvent GetEBTNotificationCompleted(Me, New GetEBTNotificationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Literal use with the Wrapped parameter style puts one element named after the operation
        ''' in the request body, in the request namespace, with each parameter as a child element.
        ''' The first string is sent as the SOAPAction. Any change to it or to either namespace must
        ''' match the service, or the request will not line up with its operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveEBTNotification", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtensionAttribute()> _
        Public Function SaveEBTNotification(ByVal dsXML As Object) As String
            ' Blocks the calling thread until the response arrives, and a SOAP fault comes out of
            ' Invoke as an exception. dsXML is typed Object, so what goes over the wire depends on
            ' the runtime type of the value passed.
            Dim results() As Object = Me.Invoke("SaveEBTNotification", New Object() {dsXML})
            ' results(0) holds the operation's return value. CType gives Nothing when the response
            ' carried no value and throws InvalidCastException if the value is not a String.
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Starts SaveEBTNotification under the IAsyncResult pattern. callback is invoked once the
        ''' call finishes, and asyncState can be read back from the returned IAsyncResult's
        ''' AsyncState.
        ''' </summary>
        Public Function BeginSaveEBTNotification(ByVal dsXML As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument array must list values in the same order as SaveEBTNotification's
            ' parameters, since the base class pairs them by position with that method's
            ' signature.
            Return Me.BeginInvoke("SaveEBTNotification", New Object() {dsXML}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Needs the IAsyncResult that BeginSaveEBTNotification returned. It waits if the call is
        ''' still running and rethrows any exception the call raised.
        ''' </summary>
        Public Function EndSaveEBTNotification(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same extraction as the blocking version: the first element is the returned string,
            ' or Nothing if the response carried no value.
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Passes Nothing as userState, so two overlapping calls made through this overload cannot
        ''' be told apart by the state in their completed events.
        ''' </summary>
        Public Overloads Sub SaveEBTNotificationAsync(ByVal dsXML As Object)
            Me.SaveEBTNotificationAsync(dsXML, Nothing)
        End Sub

        Public Overloads Sub SaveEBTNotificationAsync(ByVal dsXML As Object, ByVal userState As Object)
            ' Same lazy set-up as the other async calls: the field is filled on first use so every
            ' later call shares one callback.
            If (Me.SaveEBTNotificationOperationCompleted Is Nothing) Then
                Me.SaveEBTNotificationOperationCompleted = AddressOf Me.OnSaveEBTNotificationOperationCompleted
            End If
            ' dsXML is wrapped in a one-element array here, matching the single parameter of
            ' SaveEBTNotification. The result comes back only through the
            ' SaveEBTNotificationCompleted event.
            Me.InvokeAsync("SaveEBTNotification", New Object() {dsXML}, Me.SaveEBTNotificationOperationCompleted, userState)
        End Sub

        Private Sub OnSaveEBTNotificationOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the returned string is discarded and nothing reports that
            ' the save finished or failed.
            If (Not (Me.SaveEBTNotificationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The error from the call is passed in the event args rather than thrown, so a
                ' handler has to check it before trusting the result.
                RaiseEvent SaveEBTNotificationCompleted(Me, New SaveEBTNotificationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Attribute order differs from the neighbouring methods but has no effect. Both attributes
        ''' are still read from this method when Invoke runs with its name.
        ''' </summary>
        <CompressionSoapExtensionAttribute()> _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetComplianceBuyParticipant", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetComplianceBuyParticipant(ByVal ComplianceBuyID As Integer) As String
            ' ComplianceBuyID is boxed into the argument array as is. No range check happens here,
            ' so a value such as 0 or -1 is sent unchanged.
            Dim results() As Object = Me.Invoke("GetComplianceBuyParticipant", New Object() {ComplianceBuyID})
            ' The participant data comes back as a single string, and this code does not parse it.
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' IAsyncResult form of GetComplianceBuyParticipant. The value of ComplianceBuyID is
        ''' captured in the array when this runs, so later changes by the caller do not affect the
        ''' request.
        ''' </summary>
        Public Function BeginGetComplianceBuyParticipant(ByVal ComplianceBuyID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetComplianceBuyParticipant", New Object() {ComplianceBuyID}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Must be paired with the IAsyncResult from BeginGetComplianceBuyParticipant. Passing one
        ''' from a different operation would cast the wrong result to String.
        ''' </summary>
        Public Function EndGetComplianceBuyParticipant(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Shorthand that calls the two-argument overload with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetComplianceBuyParticipantAsync(ByVal ComplianceBuyID As Integer)
            Me.GetComplianceBuyParticipantAsync(ComplianceBuyID, Nothing)
        End Sub

        Public Overloads Sub GetComplianceBuyParticipantAsync(ByVal ComplianceBuyID As Integer, ByVal userState As Object)
            ' The delegate is checked and assigned without any lock, so two threads starting the
            ' first call together may each create a delegate, and one of them is kept.
            If (Me.GetComplianceBuyParticipantOperationCompleted Is Nothing) Then
                Me.GetComplianceBuyParticipantOperationCompleted = AddressOf Me.OnGetComplianceBuyParticipantOperationCompleted
            End If
            ' Completion is reported through GetComplianceBuyParticipantCompleted. Cancellation
            ' and errors both arrive there instead of as exceptions from this call.
            Me.InvokeAsync("GetComplianceBuyParticipant", New Object() {ComplianceBuyID}, Me.GetComplianceBuyParticipantOperationCompleted, userState)
        End Sub

        Private Sub OnGetComplianceBuyParticipantOperationCompleted(ByVal arg As Object)
            ' Skips all work when no handler has subscribed to
            ' GetComplianceBuyParticipantCompleted.
            If (Not (Me.GetComplianceBuyParticipantCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args receive the raw results array, the error, the cancellation flag
                ' and userState, in that order.
                RaiseEvent GetComplianceBuyParticipantCompleted(Me, New GetComplianceBuyParticipantCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Same binding as the other operations. The SOAPAction string ends in GetComplianceBuyFI,
        ''' and that name must also match the service side.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetComplianceBuyFI", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtensionAttribute()> _
        Public Function GetComplianceBuyFI(ByVal FoodInstrumentId As Integer) As String
            ' FoodInstrumentId is an Integer, so it can never be Nothing. Whatever value is
            ' passed, 0 included, is sent as the single wrapped parameter.
            Dim results() As Object = Me.Invoke("GetComplianceBuyFI", New Object() {FoodInstrumentId})
            ' Returns the service's string unchanged, or Nothing if it sent no value.
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Starts the food instrument lookup without blocking. The caller keeps the returned
        ''' IAsyncResult for EndGetComplianceBuyFI.
        ''' </summary>
        Public Function BeginGetComplianceBuyFI(ByVal FoodInstrumentId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetComplianceBuyFI", New Object() {FoodInstrumentId}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Blocks until the call begun by BeginGetComplianceBuyFI completes, then returns its
        ''' string or rethrows its failure.
        ''' </summary>
        Public Function EndGetComplianceBuyFI(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub GetComplianceBuyFIAsync(ByVal FoodInstrumentId As Integer)
            Me.GetComplianceBuyFIAsync(FoodInstrumentId, Nothing)
        End Sub

        Public Overloads Sub GetComplianceBuyFIAsync(ByVal FoodInstrumentId As Integer, ByVal userState As Object)
            If (Me.GetComplianceBuyFIOperationCompleted Is Nothing) Then
                ' Bound to OnGetComplianceBuyFIOperationCompleted, so every async FI lookup
                ' completes through that handler.
                Me.GetComplianceBuyFIOperationCompleted = AddressOf Me.OnGetComplianceBuyFIOperationCompleted
            End If
            ' The call is tracked under the given userState, which the completed event returns to
            ' the caller.
            Me.InvokeAsync("GetComplianceBuyFI", New Object() {FoodInstrumentId}, Me.GetComplianceBuyFIOperationCompleted, userState)
        End Sub

        Private Sub OnGetComplianceBuyFIOperationCompleted(ByVal arg As Object)
            ' Checks the backing field of GetComplianceBuyFICompleted so the args object is built
            ' only when someone listens.
            If (Not (Me.GetComplianceBuyFICompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised on the synchronization context captured when GetComplianceBuyFIAsync was
                ' called.
                RaiseEvent GetComplianceBuyFICompleted(Me, New GetComplianceBuyFICompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Looks up compliance-buy participant data by a string identifier rather than the integer
        ''' ID used by GetComplianceBuyParticipant.
        ''' </summary>
        <CompressionSoapExtensionAttribute()> _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetComplianceBuyParticipantByStateWic", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetComplianceBuyParticipantByStateWic(ByVal StateWicId As String) As String
            ' StateWicId is not checked here, so Nothing or an empty string is handed to the
            ' serializer as is.
            Dim results() As Object = Me.Invoke("GetComplianceBuyParticipantByStateWic", New Object() {StateWicId})
            ' A null response value becomes Nothing, not an empty string.
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Begin half of the by-identifier lookup. asyncState is whatever the caller wants back in
        ''' the IAsyncResult.
        ''' </summary>
        Public Function BeginGetComplianceBuyParticipantByStateWic(ByVal StateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetComplianceBuyParticipantByStateWic", New Object() {StateWicId}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Rethrows any SOAP fault or transport failure from the call begun by
        ''' BeginGetComplianceBuyParticipantByStateWic.
        ''' </summary>
        Public Function EndGetComplianceBuyParticipantByStateWic(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub GetComplianceBuyParticipantByStateWicAsync(ByVal StateWicId As String)
            ' Uses Nothing as the userState.
            Me.GetComplianceBuyParticipantByStateWicAsync(StateWicId, Nothing)
        End Sub

        Public Overloads Sub GetComplianceBuyParticipantByStateWicAsync(ByVal StateWicId As String, ByVal userState As Object)
            If (Me.GetComplianceBuyParticipantByStateWicOperationCompleted Is Nothing) Then
                ' Created once, then reused by every later call of this operation on the same
                ' proxy instance.
                Me.GetComplianceBuyParticipantByStateWicOperationCompleted = AddressOf Me.OnGetComplianceBuyParticipantByStateWicOperationCompleted
            End If
            ' Sends StateWicId as the single wrapped parameter.
            Me.InvokeAsync("GetComplianceBuyParticipantByStateWic", New Object() {StateWicId}, Me.GetComplianceBuyParticipantByStateWicOperationCompleted, userState)
        End Sub

        Private Sub OnGetComplianceBuyParticipantByStateWicOperationCompleted(ByVal arg As Object)
            ' The event's backing field is Nothing until a handler is added with AddHandler or
            ' declared with WithEvents/Handles.
            If (Not (Me.GetComplianceBuyParticipantByStateWicCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the results for handlers of
                ' GetComplianceBuyParticipantByStateWicCompleted.
                RaiseEvent GetComplianceBuyParticipantByStateWicCompleted(Me, New GetComplianceBuyParticipantByStateWicCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' One-way in effect: the operation sends a body of text and returns no value to the
        ''' client.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/EmailComplianceBuyDataErrors", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtensionAttribute()> _
        Public Sub EmailComplianceBuyDataErrors(ByVal Body As String)
            ' The array Invoke returns is ignored because the operation has no return value. The
            ' call still blocks and still throws on a fault.
            Me.Invoke("EmailComplianceBuyDataErrors", New Object() {Body})
        End Sub

        ''' <summary>
        ''' Begin half of the e-mail call. The IAsyncResult still has to go to
        ''' EndEmailComplianceBuyDataErrors to learn whether the call failed.
        ''' </summary>
        Public Function BeginEmailComplianceBuyDataErrors(ByVal Body As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("EmailComplianceBuyDataErrors", New Object() {Body}, callback, asyncState)
        End Function

        Public Sub EndEmailComplianceBuyDataErrors(ByVal asyncResult As System.IAsyncResult)
            ' Returns nothing but is needed to surface errors, since EndInvoke rethrows any
            ' exception from the call.
            Me.EndInvoke(asyncResult)
        End Sub

        Public Overloads Sub EmailComplianceBuyDataErrorsAsync(ByVal Body As String)
            ' Passes Nothing as userState.
            Me.EmailComplianceBuyDataErrorsAsync(Body, Nothing)
        End Sub

        Public Overloads Sub EmailComplianceBuyDataErrorsAsync(ByVal Body As String, ByVal userState As Object)
            If (Me.EmailComplianceBuyDataErrorsOperationCompleted Is Nothing) Then
                ' Lazily binds the completion handler for the e-mail operation.
                Me.EmailComplianceBuyDataErrorsOperationCompleted = AddressOf Me.OnEmailComplianceBuyDataErrorsOperationCompleted
            End If
            ' Body is sent as the only wrapped parameter. The outcome arrives only through
            ' EmailComplianceBuyDataErrorsCompleted.
            Me.InvokeAsync("EmailComplianceBuyDataErrors", New Object() {Body}, Me.EmailComplianceBuyDataErrorsOperationCompleted, userState)
        End Sub

        Private Sub OnEmailComplianceBuyDataErrorsOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, a failed e-mail call goes unnoticed by the caller.
            If (Not (Me.EmailComplianceBuyDataErrorsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Plain AsyncCompletedEventArgs is used because there is no result to carry, only
                ' the error, the cancellation flag and userState.
                RaiseEvent EmailComplianceBuyDataErrorsCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '------------------------------------------------------VendorGeographicalAreas - Begin------------------------------------------------------------

        <CompressionSoapExtensionAttribute()> _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorGeographicAreaMode", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetVendorGeographicAreaMode() As String
            ' Takes no parameters, so an empty array is passed. The mode comes back as a string.
            Dim results() As Object = Me.Invoke("GetVendorGeographicAreaMode", New Object(-1) {})
            ' Returns the first response value as a String.
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' IAsyncResult form of the mode lookup, again with an empty argument array.
        ''' </summary>
        Public Function BeginGetVendorGeographicAreaMode(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetVendorGeographicAreaMode", New Object(-1) {}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Blocks until the mode lookup finishes, then returns its string or rethrows its error.
        ''' </summary>
        Public Function EndGetVendorGeographicAreaMode(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub GetVendorGeographicAreaModeAsync()
            ' Forwards to the userState overload with Nothing.
            Me.GetVendorGeographicAreaModeAsync(Nothing)
        End Sub

        Public Overloads Sub GetVendorGeographicAreaModeAsync(ByVal userState As Object)
            If (Me.GetVendorGeographicAreaModeOperationCompleted Is Nothing) Then
                ' Binds OnGetVendorGeographicAreaModeOperationCompleted on first use.
                Me.GetVendorGeographicAreaModeOperationCompleted = AddressOf Me.OnGetVendorGeographicAreaModeOperationCompleted
            End If
            ' No arguments are sent. The result is delivered through
            ' GetVendorGeographicAreaModeCompleted.
            Me.InvokeAsync("GetVendorGeographicAreaMode", New Object(-1) {}, Me.GetVendorGeographicAreaModeOperationCompleted, userState)
        End Sub

        Private Sub OnGetVendorGeographicAreaModeOperationCompleted(ByVal arg As Object)
            ' Nothing is raised, and nothing is allocated, when no handler is listening.
            If (Not (Me.GetVendorGeographicAreaModeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the results array to the typed args for this operation.
                RaiseEvent GetVendorGeographicAreaModeCompleted(Me, New GetVendorGeographicAreaModeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveVendorGeographicAreaMode", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtensionAttribute()> _
        Public Function SaveVendorGeographicAreaMode(ByVal areaMode As VendorGeographicAreaMode) As String
            ' areaMode is a VendorGeographicAreaMode object and is serialized whole into the
            ' request. A Nothing value is passed on without any check here.
            Dim results() As Object = Me.Invoke("SaveVendorGeographicAreaMode", New Object() {areaMode})
            ' The service's reply to the save comes back as a string.
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Starts the mode save. The areaMode reference is stored in the argument array when this
        ''' runs.
        ''' </summary>
        Public Function BeginSaveVendorGeographicAreaMode(ByVal areaMode As VendorGeographicAreaMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveVendorGeographicAreaMode", New Object() {areaMode}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Completes the mode save and rethrows any failure from the call.
        ''' </summary>
        Public Function EndSaveVendorGeographicAreaMode(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub SaveVendorGeographicAreaModeAsync(ByVal areaMode As VendorGeographicAreaMode)
            ' Shorthand with no userState.
            Me.SaveVendorGeographicAreaModeAsync(areaMode, Nothing)
        End Sub

        Public Overloads Sub SaveVendorGeographicAreaModeAsync(ByVal areaMode As VendorGeographicAreaMode, ByVal userState As Object)
            If (Me.SaveVendorGeographicAreaModeOperationCompleted Is Nothing) Then
                ' Lazy set-up of the completion delegate for the save.
                Me.SaveVendorGeographicAreaModeOperationCompleted = AddressOf Me.OnSaveVendorGeographicAreaModeOperationCompleted
            End If
            ' The mode object is sent as the single parameter and the result arrives through
            ' SaveVendorGeographicAreaModeCompleted.
            Me.InvokeAsync("SaveVendorGeographicAreaMode", New Object() {areaMode}, Me.SaveVendorGeographicAreaModeOperationCompleted, userState)
        End Sub

        Private Sub OnSaveVendorGeographicAreaModeOperationCompleted(ByVal arg As Object)
            ' Skips work when nobody handles SaveVendorGeographicAreaModeCompleted.
            If (Not (Me.SaveVendorGeographicAreaModeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds the typed args from the raw completion data.
                RaiseEvent SaveVendorGeographicAreaModeCompleted(Me, New SaveVendorGeographicAreaModeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Fetches the geographic areas. The data comes back as one string, and this code does not
        ''' parse it.
        ''' </summary>
        <CompressionSoapExtensionAttribute()> _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorGeographicalAreas", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetVendorGeographicalAreas() As String
            ' No parameters, so the argument array is empty.
            Dim results() As Object = Me.Invoke("GetVendorGeographicalAreas", New Object(-1) {})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Begin half of the area fetch.
        ''' </summary>
        Public Function BeginGetVendorGeographicalAreas(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetVendorGeographicalAreas", New Object(-1) {}, callback, asyncState)
        End Function

        ''' <summary>
        ''' End half: returns the areas string or rethrows.
        ''' </summary>
        Public Function EndGetVendorGeographicalAreas(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub GetVendorGeographicalAreasAsync()
            ' Uses Nothing as userState.
            Me.GetVendorGeographicalAreasAsync(Nothing)
        End Sub

        Public Overloads Sub GetVendorGeographicalAreasAsync(ByVal userState As Object)
            If (Me.GetVendorGeographicalAreasOperationCompleted Is Nothing) Then
                ' Created once per proxy instance and reused.
                Me.GetVendorGeographicalAreasOperationCompleted = AddressOf Me.OnGetVendorGeographicalAreasOperationCompleted
            End If
            ' Starts the fetch and returns immediately.
            Me.InvokeAsync("GetVendorGeographicalAreas", New Object(-1) {}, Me.GetVendorGeographicalAreasOperationCompleted, userState)
        End Sub

        Private Sub OnGetVendorGeographicalAreasOperationCompleted(ByVal arg As Object)
            ' Raises GetVendorGeographicalAreasCompleted only if it has subscribers.
            If (Not (Me.GetVendorGeographicalAreasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the results and status through to the typed args.
                RaiseEvent GetVendorGeographicalAreasCompleted(Me, New GetVendorGeographicalAreasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Saves the areas from a DataSet. The attribute pair matches the other operations despite
        ''' its indentation.
        ''' </summary>
        <CompressionSoapExtensionAttribute()> _
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveVendorGeographicalAreas", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function SaveVendorGeographicalAreas(ByVal ds As System.Data.DataSet) As String
            ' A DataSet is written into the request as XML, so the service receives the contents
            ' of ds rather than a reference to it.
            Dim results() As Object = Me.Invoke("SaveVendorGeographicalAreas", New Object() {ds})
            ' The save's reply comes back as a string.
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Starts the DataSet save without blocking.
        ''' </summary>
        Public Function BeginSaveVendorGeographicalAreas(ByVal ds As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveVendorGeographicalAreas", New Object() {ds}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Finishes the DataSet save and rethrows any failure.
        ''' </summary>
        Public Function EndSaveVendorGeographicalAreas(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub SaveVendorGeographicalAreasAsync(ByVal ds As System.Data.DataSet)
            ' Forwards with Nothing as userState.
            Me.SaveVendorGeographicalAreasAsync(ds, Nothing)
        End Sub

        Public Overloads Sub SaveVendorGeographicalAreasAsync(ByVal ds As System.Data.DataSet, ByVal userState As Object)
            If (Me.SaveVendorGeographicalAreasOperationCompleted Is Nothing) Then
                ' Binds the save's completion handler on first use.
                Me.SaveVendorGeographicalAreasOperationCompleted = AddressOf Me.OnSaveVendorGeographicalAreasOperationCompleted
            End If
            ' The DataSet goes in as the single wrapped parameter.
            Me.InvokeAsync("SaveVendorGeographicalAreas", New Object() {ds}, Me.SaveVendorGeographicalAreasOperationCompleted, userState)
        End Sub

        Private Sub OnSaveVendorGeographicalAreasOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the reply to the save is discarded.
            If (Not (Me.SaveVendorGeographicalAreasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds the typed args for SaveVendorGeographicAreasCompleted.
                RaiseEvent SaveVendorGeographicalAreasCompleted(Me, New SaveVendorGeographicalAreasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '------------------------------------------------------VendorGeographicalAreas - End------------------------------------------------------------

        <CompressionSoapExtensionAttribute()> _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetAllVendorsWithAreas", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetAllVendorsWithAreas(ByVal excludingAreaId As Integer) As String
            ' excludingAreaId is sent unchanged, and this code adds no check or special handling
            ' for its value.
            Dim results() As Object = Me.Invoke("GetAllVendorsWithAreas", New Object() {excludingAreaId})
            ' Returns the vendor list as one string, or Nothing if the response carried no value.
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Begin half of the vendor list fetch with the same single parameter.
        ''' </summary>
        Public Function BeginGetAllVendorsWithAreas(ByVal excludingAreaId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAllVendorsWithAreas", New Object() {excludingAreaId}, callback, asyncState)
        End Function

        ''' <summary>
        ''' End half: gives back the string or rethrows the call's exception.
        ''' </summary>
        Public Function EndGetAllVendorsWithAreas(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub GetAllVendorsWithAreasAsync(ByVal excludingAreaId As Integer)
            ' Convenience overload passing Nothing as userState.
            Me.GetAllVendorsWithAreasAsync(excludingAreaId, Nothing)
        End Sub

        Public Overloads Sub GetAllVendorsWithAreasAsync(ByVal excludingAreaId As Integer, ByVal userState As Object)
            If (Me.GetAllVendorsWithAreasOperationCompleted Is Nothing) Then
                ' Lazily binds OnGetAllVendorsWithAreasOperationCompleted.
                Me.GetAllVendorsWithAreasOperationCompleted = AddressOf Me.OnGetAllVendorsWithAreasOperationCompleted
            End If
            ' Result delivered later through GetAllVendorsWithAreasCompleted.
            Me.InvokeAsync("GetAllVendorsWithAreas", New Object() {excludingAreaId}, Me.GetAllVendorsWithAreasOperationCompleted, userState)
        End Sub

        Private Sub OnGetAllVendorsWithAreasOperationCompleted(ByVal arg As Object)
            ' Checks for subscribers before doing any work.
            If (Not (Me.GetAllVendorsWithAreasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' One statement split with line continuations, including one inside
                ' invokeArgs.Cancelled. It passes the same four values as the other handlers.
                RaiseEvent GetAllVendorsWithAreasCompleted(Me, _
                        New GetAllVendorsWithAreasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs. _
                            Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <CompressionSoapExtensionAttribute()> _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetSelectedVendorWithArea", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetSelectedVendorWithArea(ByVal areaId As Integer) As String
            ' areaId is the single parameter, sent as given.
            Dim results() As Object = Me.Invoke("GetSelectedVendorWithArea", New Object() {areaId})
            ' The first response value is cast to String.
            Return CType(results(0), String)
        End Function

        Public Function BeginGetSelectedVendorWithArea(ByVal areaId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts GetSelectedVendorWithArea without blocking. The returned IAsyncResult has to
            ' reach EndInvoke for this call to obtain the string or the call's exception.
            Return Me.BeginInvoke("GetSelectedVendorWithArea", New Object() {areaId}, callback, asyncState)
        End Function

    End Class

End Namespace
