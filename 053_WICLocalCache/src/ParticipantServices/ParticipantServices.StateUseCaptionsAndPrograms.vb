' Client-side proxy operations for the ParticipantServices SOAP web service, each offered in the
' three call styles that SoapHttpClientProtocol supports: a blocking call, a Begin/End pair built
' on IAsyncResult, and an event-based Async overload pair that reports through a Completed event.
' Every style hands the operation name and an object array of arguments to the base class. The
' base class serialises them as a wrapped, literal document message under the namespace given in
' the SoapDocumentMethod attribute and posts it to the proxy's Url. The event-based path builds
' one callback delegate per operation on first use and keeps it in a field for InvokeAsync; that
' callback turns the base class's InvokeCompletedEventArgs into a typed argument before raising
' the event. All operations here exchange plain strings, several of them XML text, and take their
' result from the first element of the array the base class returns.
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
        ''' Completion callback handed to InvokeAsync for SaveStateUseCaption; InvokeAsync posts it
        ''' through the AsyncOperation captured when the call started, so in a Windows Forms or WPF
        ''' app it runs on the thread that began the call.
        ''' </summary>
        Private Sub OnSaveStateUseCaptionOperationCompleted(ByVal arg As Object)
            ' Tests the event's hidden backing delegate so the typed argument is only built when a
            ' handler is attached; with no handler the result, and any error, is dropped without
            ' trace.
            If (Not (Me.SaveStateUseCaptionCompletedEvent) Is Nothing) Then
                ' For calls started through InvokeAsync the state object is an
                ' InvokeCompletedEventArgs, so this cast holds only while this method is
                ' registered solely as such a callback.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed on unchanged; a handler
                ' should test Error and Cancelled first, since a failed or cancelled call carries
                ' no usable return value.
                RaiseEvent SaveStateUseCaptionCompleted(Me, New SaveStateUseCaptionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteHealthFacility", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtension()> _
        Public Function DeleteHealthFacility(ByVal healthFacility As String) As String
            ' Invoke blocks until the response arrives and looks up the operation by this name
            ' among the proxy's methods marked with SoapDocumentMethod, so the string must stay
            ' equal to this method's name. Each array element fills the parameter at the same
            ' position. A SOAP fault from the server surfaces here as a SoapException, a transport
            ' failure as a WebException.
            Dim results() As Object = Me.Invoke("DeleteHealthFacility", New Object() {healthFacility})
            ' Element 0 of the result array is the operation's return value, with any out
            ' parameters after it; CType of Nothing yields Nothing, so callers should allow for a
            ' Nothing string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteHealthFacility(ByVal healthFacility As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking and returns at once; the callback, if
            ' given, may run on a different thread from the caller, and asyncState comes back as
            ' the IAsyncResult's AsyncState.
            Return Me.BeginInvoke("DeleteHealthFacility", New Object() {healthFacility}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteHealthFacility(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call is still running and rethrows any fault or transport
            ' error, so it must be given the IAsyncResult from the matching
            ' BeginDeleteHealthFacility call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same unpacking as the blocking form: the return value is element 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteHealthFacilityAsync(ByVal healthFacility As String)
            ' Passing Nothing as user state means this call cannot be singled out later with
            ' CancelAsync, but any number of such calls may be pending together.
            Me.DeleteHealthFacilityAsync(healthFacility, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteHealthFacilityAsync(ByVal healthFacility As String, ByVal userState As Object)
            ' The callback delegate is created only on the first Async call and then kept in this
            ' field, so later calls reuse the same instance.
            If (Me.DeleteHealthFacilityOperationCompleted Is Nothing) Then
                Me.DeleteHealthFacilityOperationCompleted = AddressOf Me.OnDeleteHealthFacilityOperationCompleted
            End If
            ' InvokeAsync captures the current synchronization context, sends the request, and
            ' calls the stored delegate through that context when done. A non-Nothing userState
            ' must differ from that of every call still pending on this proxy, or the base class
            ' rejects it with an exception; that same value can be passed to CancelAsync.
            Me.InvokeAsync("DeleteHealthFacility", New Object() {healthFacility}, Me.DeleteHealthFacilityOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteHealthFacilityOperationCompleted(ByVal arg As Object)
            ' The event is only raised when someone has subscribed before completion; subscribing
            ' after the response has arrived does not replay it.
            If (Not (Me.DeleteHealthFacilityCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState is whatever the caller gave to DeleteHealthFacilityAsync, or Nothing
                ' from the one-argument overload, letting one handler tell overlapping calls
                ' apart.
                RaiseEvent DeleteHealthFacilityCompleted(Me, New DeleteHealthFacilityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteIncomeEligibilityAmount", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtension()> _
        Public Function DeleteIncomeEligibilityAmount(ByVal incomeEligibilityAmount As String) As String
            ' The single string goes out as one child element of the wrapped request; the proxy
            ' itself checks nothing about it, so an empty or Nothing value reaches the server as
            ' it stands.
            Dim results() As Object = Me.Invoke("DeleteIncomeEligibilityAmount", New Object() {incomeEligibilityAmount})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteIncomeEligibilityAmount(ByVal incomeEligibilityAmount As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The operation name here must match the blocking method exactly, because BeginInvoke
            ' finds the message layout, and the attributes on that method, through it.
            Return Me.BeginInvoke("DeleteIncomeEligibilityAmount", New Object() {incomeEligibilityAmount}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteIncomeEligibilityAmount(ByVal asyncResult As System.IAsyncResult) As String
            ' Calling this from the Begin callback is fine, since by then the call has completed
            ' and EndInvoke returns without waiting.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteIncomeEligibilityAmountAsync(ByVal incomeEligibilityAmount As String)
            ' Forwards to the two-argument overload with no user state.
            Me.DeleteIncomeEligibilityAmountAsync(incomeEligibilityAmount, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteIncomeEligibilityAmountAsync(ByVal incomeEligibilityAmount As String, ByVal userState As Object)
            If (Me.DeleteIncomeEligibilityAmountOperationCompleted Is Nothing) Then
                ' The stored delegate points at the handler below, which raises
                ' DeleteIncomeEligibilityAmountCompleted.
                Me.DeleteIncomeEligibilityAmountOperationCompleted = AddressOf Me.OnDeleteIncomeEligibilityAmountOperationCompleted
            End If
            ' Returns before the server answers; the outcome arrives only through the
            ' DeleteIncomeEligibilityAmountCompleted event, never as a return value.
            Me.InvokeAsync("DeleteIncomeEligibilityAmount", New Object() {incomeEligibilityAmount}, Me.DeleteIncomeEligibilityAmountOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteIncomeEligibilityAmountOperationCompleted(ByVal arg As Object)
            ' No handler attached means a failed call goes unnoticed on this path, unlike the
            ' blocking form, which throws.
            If (Not (Me.DeleteIncomeEligibilityAmountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error holds the exception the blocking call would have thrown, and Cancelled is
                ' True when CancelAsync stopped the call with this call's user state.
                RaiseEvent DeleteIncomeEligibilityAmountCompleted(Me, New DeleteIncomeEligibilityAmountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteMedicalHome", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function DeleteMedicalHome(ByVal medicalHome As String) As String
            ' This method's attributes are listed in the other order from some of its neighbours;
            ' the order of attributes has no effect in VB, so the request is built the same way.
            Dim results() As Object = Me.Invoke("DeleteMedicalHome", New Object() {medicalHome})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteMedicalHome(ByVal medicalHome As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Like the other Begin methods it sends the same arguments in the same order as the
            ' blocking call, so the server sees an identical request.
            Return Me.BeginInvoke("DeleteMedicalHome", New Object() {medicalHome}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteMedicalHome(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteMedicalHomeAsync(ByVal medicalHome As String)
            ' Overload resolution sends this to the userState overload, with Nothing as the state.
            Me.DeleteMedicalHomeAsync(medicalHome, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteMedicalHomeAsync(ByVal medicalHome As String, ByVal userState As Object)
            If (Me.DeleteMedicalHomeOperationCompleted Is Nothing) Then
                Me.DeleteMedicalHomeOperationCompleted = AddressOf Me.OnDeleteMedicalHomeOperationCompleted
            End If
            ' The stored delegate is shared by every pending DeleteMedicalHome call on this proxy;
            ' calls are told apart only by their user state.
            Me.InvokeAsync("DeleteMedicalHome", New Object() {medicalHome}, Me.DeleteMedicalHomeOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteMedicalHomeOperationCompleted(ByVal arg As Object)
            ' Same guard as the other handlers: without subscribers nothing happens.
            If (Not (Me.DeleteMedicalHomeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteMedicalHomeCompleted(Me, New DeleteMedicalHomeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetStateUseCaptions", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetStateUseCaptions() As String
            ' New Object(-1) {} is an empty array, upper bound -1 and zero elements, matching an
            ' operation that takes no parameters; the request is still a wrapped element named
            ' after the operation, just with no children.
            Dim results() As Object = Me.Invoke("GetStateUseCaptions", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetStateUseCaptions(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The empty argument array here must match the blocking call's, since both describe
            ' the same parameterless operation.
            Return Me.BeginInvoke("GetStateUseCaptions", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetStateUseCaptions(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The returned string is whatever the server sent; this proxy does not parse or check
            ' it.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetStateUseCaptionsAsync()
            ' With no parameters, the only thing the shorter overload leaves out is the user
            ' state.
            Me.GetStateUseCaptionsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetStateUseCaptionsAsync(ByVal userState As Object)
            If (Me.GetStateUseCaptionsOperationCompleted Is Nothing) Then
                Me.GetStateUseCaptionsOperationCompleted = AddressOf Me.OnGetStateUseCaptionsOperationCompleted
            End If
            ' Because the operation has no input, two concurrent calls with distinct user states
            ' send identical requests and differ only in how their completions are matched up.
            Me.InvokeAsync("GetStateUseCaptions", New Object(-1) {}, Me.GetStateUseCaptionsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetStateUseCaptionsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetStateUseCaptionsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised on the context captured by InvokeAsync, so a handler in a UI app may
                ' touch controls directly when the call was started on the UI thread.
                RaiseEvent GetStateUseCaptionsCompleted(Me, New GetStateUseCaptionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetAllStateUseCodes", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtension()> _
        Public Function GetAllStateUseCodes() As String
            ' Another parameterless operation, built the same way as GetStateUseCaptions with an
            ' empty argument array.
            Dim results() As Object = Me.Invoke("GetAllStateUseCodes", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAllStateUseCodes(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' asyncState is not sent to the server; it stays on the client and comes back through
            ' the IAsyncResult.
            Return Me.BeginInvoke("GetAllStateUseCodes", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAllStateUseCodes(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 of the array is the return value; a call with no return value would never
            ' reach here, because EndInvoke rethrows instead.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAllStateUseCodesAsync()
            Me.GetAllStateUseCodesAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAllStateUseCodesAsync(ByVal userState As Object)
            If (Me.GetAllStateUseCodesOperationCompleted Is Nothing) Then
                Me.GetAllStateUseCodesOperationCompleted = AddressOf Me.OnGetAllStateUseCodesOperationCompleted
            End If
            ' The completion delegate field is set before InvokeAsync runs, so the callback exists
            ' even if the call completes at once.
            Me.InvokeAsync("GetAllStateUseCodes", New Object(-1) {}, Me.GetAllStateUseCodesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllStateUseCodesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllStateUseCodesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive this proxy as sender, so one handler shared by several proxies
                ' can tell them apart.
                RaiseEvent GetAllStateUseCodesCompleted(Me, New GetAllStateUseCodesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveProgram", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtension()> _
        Public Function SaveProgram(ByVal referralItemXML As String, ByVal clinicProgramLocationsXML As String, ByVal agencyProgramLocationsXML As String, ByVal programOrganizationsXML As String) As String
            ' Four strings travel in this fixed order as separate child elements; because they are
            ' typed as String, any XML text in them is escaped as character content rather than
            ' embedded as elements. Swapping two of them still compiles but sends each to the
            ' wrong element, since position decides which parameter each fills.
            Dim results() As Object = Me.Invoke("SaveProgram", New Object() {referralItemXML, clinicProgramLocationsXML, agencyProgramLocationsXML, programOrganizationsXML})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveProgram(ByVal referralItemXML As String, ByVal clinicProgramLocationsXML As String, ByVal agencyProgramLocationsXML As String, ByVal programOrganizationsXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Argument order here must stay the same as in the blocking call and the Async
            ' overload, or the three call styles would send different requests for the same
            ' inputs.
            Return Me.BeginInvoke("SaveProgram", New Object() {referralItemXML, clinicProgramLocationsXML, agencyProgramLocationsXML, programOrganizationsXML}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveProgram(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveProgramAsync(ByVal referralItemXML As String, ByVal clinicProgramLocationsXML As String, ByVal agencyProgramLocationsXML As String, ByVal programOrganizationsXML As String)
            ' Passes all four XML strings through unchanged and adds Nothing as user state.
            Me.SaveProgramAsync(referralItemXML, clinicProgramLocationsXML, agencyProgramLocationsXML, programOrganizationsXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveProgramAsync(ByVal referralItemXML As String, ByVal clinicProgramLocationsXML As String, ByVal agencyProgramLocationsXML As String, ByVal programOrganizationsXML As String, ByVal userState As Object)
            If (Me.SaveProgramOperationCompleted Is Nothing) Then
                ' The delegate field is filled only once; later SaveProgramAsync calls reuse it.
                Me.SaveProgramOperationCompleted = AddressOf Me.OnSaveProgramOperationCompleted
            End If
            ' The four arguments are packed in the same order as the blocking SaveProgram call.
            Me.InvokeAsync("SaveProgram", New Object() {referralItemXML, clinicProgramLocationsXML, agencyProgramLocationsXML, programOrganizationsXML}, Me.SaveProgramOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveProgramOperationCompleted(ByVal arg As Object)
            ' Without a SaveProgramCompleted handler the outcome of the save is never seen by the
            ' caller.
            If (Not (Me.SaveProgramCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveProgramCompleted(Me, New SaveProgramCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteProgram", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function DeleteProgram(ByVal referralItemXml As String) As String
            ' Takes the same single referralItemXml parameter as EditProgram; only the operation
            ' name and SOAP action tell the two requests apart.
            Dim results() As Object = Me.Invoke("DeleteProgram", New Object() {referralItemXml})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteProgram(ByVal referralItemXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' A Begin call with no callback still works; the caller then has to wait on or poll
            ' the IAsyncResult before calling EndDeleteProgram.
            Return Me.BeginInvoke("DeleteProgram", New Object() {referralItemXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteProgram(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The string returned is the server's reply, passed back without interpretation.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteProgramAsync(ByVal referralItemXml As String)
            Me.DeleteProgramAsync(referralItemXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteProgramAsync(ByVal referralItemXml As String, ByVal userState As Object)
            If (Me.DeleteProgramOperationCompleted Is Nothing) Then
                Me.DeleteProgramOperationCompleted = AddressOf Me.OnDeleteProgramOperationCompleted
            End If
            ' Sends the referral item XML unchanged, and its completion arrives through
            ' DeleteProgramCompleted.
            Me.InvokeAsync("DeleteProgram", New Object() {referralItemXml}, Me.DeleteProgramOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteProgramOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteProgramCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error is set instead of a result when the server returned a fault, exactly where
                ' the blocking DeleteProgram would have thrown.
                RaiseEvent DeleteProgramCompleted(Me, New DeleteProgramCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/EditProgram", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtension()> _
        Public Function EditProgram(ByVal referralItemXml As String) As String
            ' Same shape as DeleteProgram; editing and deleting are told apart only by the
            ' operation name, so mixing up the two names would send an edit as a delete.
            Dim results() As Object = Me.Invoke("EditProgram", New Object() {referralItemXml})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginEditProgram(ByVal referralItemXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The operation name must equal the blocking method's name for the base class to find
            ' the right message layout.
            Return Me.BeginInvoke("EditProgram", New Object() {referralItemXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndEditProgram(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub EditProgramAsync(ByVal referralItemXml As String)
            ' Forwards with Nothing as user state, so this call cannot be cancelled on its own.
            Me.EditProgramAsync(referralItemXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub EditProgramAsync(ByVal referralItemXml As String, ByVal userState As Object)
            If (Me.EditProgramOperationCompleted Is Nothing) Then
                Me.EditProgramOperationCompleted = AddressOf Me.OnEditProgramOperationCompleted
            End If
            ' Completion is reported only through EditProgramCompleted.
            Me.InvokeAsync("EditProgram", New Object() {referralItemXml}, Me.EditProgramOperationCompleted, userState)
        End Sub
        
        Private Sub OnEditProgramOperationCompleted(ByVal arg As Object)
            If (Not (Me.EditProgramCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent EditProgramCompleted(Me, New EditProgramCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteOrganization", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function DeleteOrganization(ByVal organizationId As String) As String
            ' The id is sent as a string; any conversion to a number or key happens on the server,
            ' not here.
            Dim results() As Object = Me.Invoke("DeleteOrganization", New Object() {organizationId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteOrganization(ByVal organizationId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns an IAsyncResult whose completion must be matched by one
            ' EndDeleteOrganization call.
            Return Me.BeginInvoke("DeleteOrganization", New Object() {organizationId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteOrganization(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteOrganizationAsync(ByVal organizationId As String)
            Me.DeleteOrganizationAsync(organizationId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteOrganizationAsync(ByVal organizationId As String, ByVal userState As Object)
            If (Me.DeleteOrganizationOperationCompleted Is Nothing) Then
                Me.DeleteOrganizationOperationCompleted = AddressOf Me.OnDeleteOrganizationOperationCompleted
            End If
            ' A user state still in use by a pending call on this proxy is rejected by the base
            ' class, so reuse of a state object must wait until its completion event has fired.
            Me.InvokeAsync("DeleteOrganization", New Object() {organizationId}, Me.DeleteOrganizationOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteOrganizationOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteOrganizationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState lets the handler know which organization delete finished when several
                ' are in flight.
                RaiseEvent DeleteOrganizationCompleted(Me, New DeleteOrganizationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteMedicalClinic", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtension()> _
        Public Function DeleteMedicalClinic(ByVal MedicalClinicId As String) As String
            ' Like the other deletes it sends one string id and returns the server's string reply
            ' from element 0.
            Dim results() As Object = Me.Invoke("DeleteMedicalClinic", New Object() {MedicalClinicId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteMedicalClinic(ByVal MedicalClinicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteMedicalClinic", New Object() {MedicalClinicId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteMedicalClinic(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows a fault from the server here rather than in BeginDeleteMedicalClinic.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteMedicalClinicAsync(ByVal MedicalClinicId As String)
            Me.DeleteMedicalClinicAsync(MedicalClinicId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteMedicalClinicAsync(ByVal MedicalClinicId As String, ByVal userState As Object)
            If (Me.DeleteMedicalClinicOperationCompleted Is Nothing) Then
                ' Built only once and reused by later DeleteMedicalClinicAsync calls.
                Me.DeleteMedicalClinicOperationCompleted = AddressOf Me.OnDeleteMedicalClinicOperationCompleted
            End If
            Me.InvokeAsync("DeleteMedicalClinic", New Object() {MedicalClinicId}, Me.DeleteMedicalClinicOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteMedicalClinicOperationCompleted(ByVal arg As Object)
            ' Nothing is raised when no DeleteMedicalClinicCompleted handler is attached.
            If (Not (Me.DeleteMedicalClinicCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteMedicalClinicCompleted(Me, New DeleteMedicalClinicCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteMedicalProvider", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtension()> _
        Public Function DeleteMedicalProvider(ByVal MedicalProviderId As String) As String
            ' Same single-id pattern as DeleteMedicalClinic; the operation name selects a
            ' different SOAP action and request element.
            Dim results() As Object = Me.Invoke("DeleteMedicalProvider", New Object() {MedicalProviderId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteMedicalProvider(ByVal MedicalProviderId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin call sends the same request as the blocking one and hands completion to
            ' the supplied callback.
            Return Me.BeginInvoke("DeleteMedicalProvider", New Object() {MedicalProviderId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteMedicalProvider(ByVal asyncResult As System.IAsyncResult) As String
            ' Must receive the IAsyncResult from BeginDeleteMedicalProvider; it waits if needed
            ' and rethrows any failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteMedicalProviderAsync(ByVal MedicalProviderId As String)
            ' Forwards to the overload that takes a user state, passing Nothing.
            Me.DeleteMedicalProviderAsync(MedicalProviderId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteMedicalProviderAsync(ByVal MedicalProviderId As String, ByVal userState As Object)
            ' Fills the completion delegate field on first use; later calls reuse it.
            If (Me.DeleteMedicalProviderOperationCompleted Is Nothing) Then
                Me.DeleteMedicalProviderOperationCompleted = AddressOf Me.OnDeleteMedicalProviderOperationCompleted
            End If
            ' Starts the request and returns at once; its result comes back through the completion
            ' delegate rather than as a return value.
            Me.InvokeAsync("DeleteMedicalProvider", New Object() {MedicalProviderId}, Me.DeleteMedicalProviderOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
