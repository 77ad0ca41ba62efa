' Client-side SOAP calls to a remote vendor services endpoint, covering peer-group assessment
' options, peer-group matching and reassessment, vendor certification steps and custom activities.
' Most operations come in three forms: a blocking call, a Begin/End pair built on IAsyncResult,
' and an event-based Async pair. All three forms hand the operation name and a positional argument
' array to the SoapHttpClientProtocol base class, and the String or DataSet result comes back as
' the first element of the returned object array. On the event-based path, each operation's
' completion delegate is cached in a field on first use and passed to InvokeAsync. That delegate
' unwraps InvokeCompletedEventArgs into a typed args object and raises the matching Completed
' event. A Begin call must be paired with the End call for the same operation on the same proxy
' instance.
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.ComponentModel
Imports System.Web
Imports System.Xml.Serialization
Imports System.Data.SqlClient
Imports WIC.DTOs
Imports WIC.Common
Imports WIC.Security
Imports WIC.Utilities

Namespace VendorServices
Partial Public Class VendorServices
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

    ''' <summary>
    ''' userState tells concurrent calls apart in the completed event and in CancelAsync. While a
    ''' call is pending, the base class rejects a second call that reuses the same non-null
    ''' userState.
    ''' </summary>
    Public Overloads Sub GetPeerGroupAssessmentOptionsAsync(ByVal PeerGroup As Integer, ByVal userState As Object)
        If (Me.GetPeerGroupAssessmentOptionsOperationCompleted Is Nothing) Then
            ' The delegate is created on first use and reused for every later call on this proxy.
            Me.GetPeerGroupAssessmentOptionsOperationCompleted = AddressOf Me.OnGetPeerGroupAssessmentOptionsOperationCompleted
        End If
        ' InvokeAsync looks up the SOAP metadata by name on GetPeerGroupAssessmentOptions, so the
        ' string must match that method exactly. The completion is posted through the
        ' synchronization context captured here, so a call started on the UI thread raises its
        ' event on the UI thread.
        Me.InvokeAsync("GetPeerGroupAssessmentOptions", New Object() {PeerGroup}, Me.GetPeerGroupAssessmentOptionsOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Runs once for every GetPeerGroupAssessmentOptionsAsync call that finishes, whether it
    ''' succeeded, faulted or was cancelled. In the shown code it is the only place that raises
    ''' GetPeerGroupAssessmentOptionsCompleted.
    ''' </summary>
    Private Sub OnGetPeerGroupAssessmentOptionsOperationCompleted(ByVal arg As Object)
        ' With no handler attached, the completed result is dropped, including any Error. Attach a
        ' handler before calling an Async overload if failures must be seen.
        If (Not (Me.GetPeerGroupAssessmentOptionsCompletedEvent) Is Nothing) Then
            ' The base class passes InvokeCompletedEventArgs here. On error or cancellation,
            ' Results may be Nothing, and the outcome is carried by Error or Cancelled.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Error, Cancelled and UserState are copied across unchanged. A handler can therefore
            ' match the reply to its call through UserState, and it must check Error and Cancelled
            ' before it reads any result.
            RaiseEvent GetPeerGroupAssessmentOptionsCompleted(Me, New GetPeerGroupAssessmentOptionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' The Begin, End and Async variants carry no attributes of their own. They pass the same
    ''' operation name, so the SOAP action, namespaces and CompressionSoapExtension declared on this
    ''' method apply to them too. The order of the attributes has no effect.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SavePeerGroupAssessmentOptions", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    <CompressionSoapExtension()> _
    Public Function SavePeerGroupAssessmentOptions(ByVal PeerGroupOptionsDS As DataSet) As String
        ' Invoke blocks the calling thread until a response or fault arrives. From a Windows Forms
        ' event handler this freezes the UI, so use the Begin or Async form there.
        Dim results() As Object = Me.Invoke("SavePeerGroupAssessmentOptions", New Object() {PeerGroupOptionsDS})
        ' results(0) holds the return value. A nil reply comes back as Nothing, and CType passes
        ' it through rather than throwing.
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' The returned IAsyncResult must be handed to EndSavePeerGroupAssessmentOptions on this same
    ''' proxy to obtain the result and any error.
    ''' </summary>
    Public Function BeginSavePeerGroupAssessmentOptions(ByVal PeerGroupOptionsDS As DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Returns at once without waiting for the server. Unlike the Async form, the callback is
        ' not routed through a captured synchronization context, so it may run on a worker thread
        ' and must marshal back itself before it touches UI objects.
        Return Me.BeginInvoke("SavePeerGroupAssessmentOptions", New Object() {PeerGroupOptionsDS}, callback, asyncState)
    End Function

    ''' <summary>
    ''' If the call has not finished yet, EndInvoke blocks the caller until it does. Calling End
    ''' straight after Begin therefore behaves like the blocking SavePeerGroupAssessmentOptions.
    ''' </summary>
    Public Function EndSavePeerGroupAssessmentOptions(ByVal asyncResult As System.IAsyncResult) As String
        ' EndInvoke rethrows any fault or transport error from the call, so exceptions surface
        ' when End is called, not when the callback fires.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Uses the same cast as the blocking form, so both paths give the same String, or Nothing,
        ' for the same reply.
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' This overload passes Nothing as userState, so the completed event cannot tell this call
    ''' apart from other pending calls started the same way.
    ''' </summary>
    Public Overloads Sub SavePeerGroupAssessmentOptionsAsync(ByVal PeerGroupOptionsDS As DataSet)
        Me.SavePeerGroupAssessmentOptionsAsync(PeerGroupOptionsDS, Nothing)
    End Sub

    ''' <summary>
    ''' Sends the DataSet without blocking. The returned string reaches the caller only through
    ''' SavePeerGroupAssessmentOptionsCompleted, never as a return value here.
    ''' </summary>
    Public Overloads Sub SavePeerGroupAssessmentOptionsAsync(ByVal PeerGroupOptionsDS As DataSet, ByVal userState As Object)
        If (Me.SavePeerGroupAssessmentOptionsOperationCompleted Is Nothing) Then
            Me.SavePeerGroupAssessmentOptionsOperationCompleted = AddressOf Me.OnSavePeerGroupAssessmentOptionsOperationCompleted
        End If
        ' Passes the same operation name as the blocking and Begin forms, so all three share one
        ' set of SOAP metadata and one wire format.
        Me.InvokeAsync("SavePeerGroupAssessmentOptions", New Object() {PeerGroupOptionsDS}, Me.SavePeerGroupAssessmentOptionsOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Follows the same unwrap-and-raise steps as the GetPeerGroupAssessmentOptions handler. The
    ''' check before RaiseEvent means no event args object is built when no handler is attached.
    ''' </summary>
    Private Sub OnSavePeerGroupAssessmentOptionsOperationCompleted(ByVal arg As Object)
        If (Not (Me.SavePeerGroupAssessmentOptionsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent SavePeerGroupAssessmentOptionsCompleted(Me, New SavePeerGroupAssessmentOptionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Wrapped parameter style places VendorString inside an element named after the operation, in
    ''' RequestNamespace. The server must expect the same action URI and namespace, or it will not
    ''' recognise the request.
    ''' </summary>
    <CompressionSoapExtension()> _
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetPeerGroupMatchingPercentage", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetPeerGroupMatchingPercentage(ByVal VendorString As String) As String
        ' VendorString is sent as one string element. The proxy does not inspect or validate its
        ' contents, so any structure inside it is for the server to parse.
        Dim results() As Object = Me.Invoke("GetPeerGroupMatchingPercentage", New Object() {VendorString})
        ' The percentage comes back as text, not as a number. Callers must parse it themselves and
        ' decide how to handle Nothing or a value that will not parse.
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' asyncState is never sent to the server. It only comes back on the returned IAsyncResult as
    ''' AsyncState, for the callback to read.
    ''' </summary>
    Public Function BeginGetPeerGroupMatchingPercentage(ByVal VendorString As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetPeerGroupMatchingPercentage", New Object() {VendorString}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Give this only the IAsyncResult returned by BeginGetPeerGroupMatchingPercentage on this
    ''' proxy, so that the reply is read for the right operation.
    ''' </summary>
    Public Function EndGetPeerGroupMatchingPercentage(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Equivalent to calling the two-argument overload with Nothing as userState.
    ''' </summary>
    Public Overloads Sub GetPeerGroupMatchingPercentageAsync(ByVal VendorString As String)
        Me.GetPeerGroupMatchingPercentageAsync(VendorString, Nothing)
    End Sub

    ''' <summary>
    ''' Follows the same cached-delegate and InvokeAsync steps as the other Async overloads. Only
    ''' the operation name, the argument array and the completion delegate differ.
    ''' </summary>
    Public Overloads Sub GetPeerGroupMatchingPercentageAsync(ByVal VendorString As String, ByVal userState As Object)
        If (Me.GetPeerGroupMatchingPercentageOperationCompleted Is Nothing) Then
            Me.GetPeerGroupMatchingPercentageOperationCompleted = AddressOf Me.OnGetPeerGroupMatchingPercentageOperationCompleted
        End If
        Me.InvokeAsync("GetPeerGroupMatchingPercentage", New Object() {VendorString}, Me.GetPeerGroupMatchingPercentageOperationCompleted, userState)
    End Sub

    Private Sub OnGetPeerGroupMatchingPercentageOperationCompleted(ByVal arg As Object)
        ' GetPeerGroupMatchingPercentageCompletedEvent is the implicit backing field of the event.
        ' It stays Nothing until a handler is added with AddHandler or a Handles clause.
        If (Not (Me.GetPeerGroupMatchingPercentageCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The event is raised on the context captured when InvokeAsync started, so a handler
            ' attached from a form can update controls directly.
            RaiseEvent GetPeerGroupMatchingPercentageCompleted(Me, New GetPeerGroupMatchingPercentageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' The operation takes no parameters, but Wrapped style still sends an empty element named
    ''' after the operation, and the SOAP action identifies which operation is wanted.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/ReassessPeerGroups", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    <CompressionSoapExtension()> _
    Public Function ReassessPeerGroups() As String
        ' New Object(-1) {} is an empty array. The operation takes no parameters, and the argument
        ' count must still match the method's empty parameter list.
        Dim results() As Object = Me.Invoke("ReassessPeerGroups", New Object(-1) {})
        ' Whatever text the server returns for the reassessment is passed back unread. The proxy
        ' attaches no meaning to it.
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' callback and asyncState are the only arguments here, because the operation itself takes
    ''' none.
    ''' </summary>
    Public Function BeginReassessPeerGroups(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("ReassessPeerGroups", New Object(-1) {}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Any fault raised by the server during the reassessment reaches the caller here as an
    ''' exception, not in the callback.
    ''' </summary>
    Public Function EndReassessPeerGroups(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Nothing stops a second call while the first is pending: both use Nothing as userState, so
    ''' each call sends its own request.
    ''' </summary>
    Public Overloads Sub ReassessPeerGroupsAsync()
        Me.ReassessPeerGroupsAsync(Nothing)
    End Sub

    Public Overloads Sub ReassessPeerGroupsAsync(ByVal userState As Object)
        If (Me.ReassessPeerGroupsOperationCompleted Is Nothing) Then
            Me.ReassessPeerGroupsOperationCompleted = AddressOf Me.OnReassessPeerGroupsOperationCompleted
        End If
        ' The result is reported through ReassessPeerGroupsCompleted. Read it from the event args
        ' only after checking Error and Cancelled.
        Me.InvokeAsync("ReassessPeerGroups", New Object(-1) {}, Me.ReassessPeerGroupsOperationCompleted, userState)
    End Sub

    Private Sub OnReassessPeerGroupsOperationCompleted(ByVal arg As Object)
        ' With no handler attached, the reassessment still runs on the server, but the caller
        ' never learns whether it succeeded.
        If (Not (Me.ReassessPeerGroupsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent ReassessPeerGroupsCompleted(Me, New ReassessPeerGroupsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Sends an effective date together with a block of reassessment XML text. The proxy passes
    ''' both through unchanged, so the shape of the XML must suit what the server accepts, because
    ''' it is not checked here.
    ''' </summary>
    <CompressionSoapExtension()> _
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SavePeerGroupReassessments", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function SavePeerGroupReassessments(ByVal EffectiveDate As Date, ByVal ReassesmentsXML As String) As String
        ' Dates are sent as xsd:dateTime. The DateTimeKind of EffectiveDate decides whether a UTC
        ' marker, a local offset or no zone is written.
        Dim results() As Object = Me.Invoke("SavePeerGroupReassessments", New Object() {EffectiveDate, ReassesmentsXML})
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' EffectiveDate is a value type and is boxed into the array when Begin is called. Later
    ''' changes to the caller's variable therefore cannot alter the request.
    ''' </summary>
    Public Function BeginSavePeerGroupReassessments(ByVal EffectiveDate As Date, ByVal ReassesmentsXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("SavePeerGroupReassessments", New Object() {EffectiveDate, ReassesmentsXML}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Returns the server's string reply, or rethrows the failure, for the call started by
    ''' BeginSavePeerGroupReassessments.
    ''' </summary>
    Public Function EndSavePeerGroupReassessments(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    Public Overloads Sub SavePeerGroupReassessmentsAsync(ByVal EffectiveDate As Date, ByVal ReassesmentsXML As String)
        Me.SavePeerGroupReassessmentsAsync(EffectiveDate, ReassesmentsXML, Nothing)
    End Sub

    ''' <summary>
    ''' The date comes before the XML in every form of this operation, because Invoke matches array
    ''' elements to parameters by position.
    ''' </summary>
    Public Overloads Sub SavePeerGroupReassessmentsAsync(ByVal EffectiveDate As Date, ByVal ReassesmentsXML As String, ByVal userState As Object)
        If (Me.SavePeerGroupReassessmentsOperationCompleted Is Nothing) Then
            Me.SavePeerGroupReassessmentsOperationCompleted = AddressOf Me.OnSavePeerGroupReassessmentsOperationCompleted
        End If
        Me.InvokeAsync("SavePeerGroupReassessments", New Object() {EffectiveDate, ReassesmentsXML}, Me.SavePeerGroupReassessmentsOperationCompleted, userState)
    End Sub

    Private Sub OnSavePeerGroupReassessmentsOperationCompleted(ByVal arg As Object)
        ' Skipped when no handler is attached, so a failed save started this way goes unnoticed.
        If (Not (Me.SavePeerGroupReassessmentsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent SavePeerGroupReassessmentsCompleted(Me, New SavePeerGroupReassessmentsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Takes the imported data as serialized XML text rather than a DataSet, unlike
    ''' SavePeerGroupAssessmentOptions. The caller is therefore responsible for producing that text.
    ''' </summary>
    <CompressionSoapExtension()> _
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/ReassessImportedPeerGroups", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function ReassessImportedPeerGroups(ByVal dsXML As String) As String
        ' dsXML travels as a plain string element, so any markup inside it is escaped as text
        ' rather than merged into the SOAP body.
        Dim results() As Object = Me.Invoke("ReassessImportedPeerGroups", New Object() {dsXML})
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Sends dsXML in the same string form as the blocking call. Only the way the reply is
    ''' collected differs.
    ''' </summary>
    Public Function BeginReassessImportedPeerGroups(ByVal dsXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("ReassessImportedPeerGroups", New Object() {dsXML}, callback, asyncState)
    End Function

    ''' <summary>
    ''' The string reply is cast the same way as in ReassessImportedPeerGroups, so a nil reply also
    ''' yields Nothing here.
    ''' </summary>
    Public Function EndReassessImportedPeerGroups(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Passes Nothing as userState, so completions of overlapping calls cannot be told apart by
    ''' UserState.
    ''' </summary>
    Public Overloads Sub ReassessImportedPeerGroupsAsync(ByVal dsXML As String)
        Me.ReassessImportedPeerGroupsAsync(dsXML, Nothing)
    End Sub

    ''' <summary>
    ''' The delegate field for this operation is separate from the others, so wiring it up has no
    ''' effect on the completion handling of the other operations.
    ''' </summary>
    Public Overloads Sub ReassessImportedPeerGroupsAsync(ByVal dsXML As String, ByVal userState As Object)
        If (Me.ReassessImportedPeerGroupsOperationCompleted Is Nothing) Then
            Me.ReassessImportedPeerGroupsOperationCompleted = AddressOf Me.OnReassessImportedPeerGroupsOperationCompleted
        End If
        Me.InvokeAsync("ReassessImportedPeerGroups", New Object() {dsXML}, Me.ReassessImportedPeerGroupsOperationCompleted, userState)
    End Sub

    Private Sub OnReassessImportedPeerGroupsOperationCompleted(ByVal arg As Object)
        ' Raises ReassessImportedPeerGroupsCompleted only when a handler exists. Otherwise the arg
        ' built by the base class is discarded.
        If (Not (Me.ReassessImportedPeerGroupsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent ReassessImportedPeerGroupsCompleted(Me, New ReassessImportedPeerGroupsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Returns a DataSet. With literal encoding the DataSet travels as its schema plus its data,
    ''' and the serializer rebuilds it when the reply arrives.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorCertificationSteps", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    <CompressionSoapExtension()> _
    Public Function GetVendorCertificationSteps() As DataSet
        Dim results() As Object = Me.Invoke("GetVendorCertificationSteps", New Object(-1) {})
        ' A nil reply yields Nothing rather than an empty DataSet, so check the result before
        ' reading its Tables.
        Return CType(results(0), DataSet)
    End Function

    ''' <summary>
    ''' callback may be Nothing. The caller can then wait on the returned IAsyncResult's
    ''' AsyncWaitHandle, or call EndGetVendorCertificationSteps directly, which blocks until the
    ''' reply arrives.
    ''' </summary>
    Public Function BeginGetVendorCertificationSteps(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetVendorCertificationSteps", New Object(-1) {}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Gives the same result as the blocking form for the same reply, including Nothing for a nil
    ''' reply, so guard against Nothing before reading Tables.
    ''' </summary>
    Public Function EndGetVendorCertificationSteps(ByVal asyncResult As System.IAsyncResult) As DataSet
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), DataSet)
    End Function

    ''' <summary>
    ''' To load the steps without blocking, attach a GetVendorCertificationStepsCompleted handler
    ''' first, then call this.
    ''' </summary>
    Public Overloads Sub GetVendorCertificationStepsAsync()
        Me.GetVendorCertificationStepsAsync(Nothing)
    End Sub

    Public Overloads Sub GetVendorCertificationStepsAsync(ByVal userState As Object)
        If (Me.GetVendorCertificationStepsOperationCompleted Is Nothing) Then
            Me.GetVendorCertificationStepsOperationCompleted = AddressOf Me.OnGetVendorCertificationStepsOperationCompleted
        End If
        ' An empty array is passed, as in the blocking form, because the operation declares no
        ' parameters.
        Me.InvokeAsync("GetVendorCertificationSteps", New Object(-1) {}, Me.GetVendorCertificationStepsOperationCompleted, userState)
    End Sub

    Private Sub OnGetVendorCertificationStepsOperationCompleted(ByVal arg As Object)
        ' Returns early when no handler is attached, so a DataSet that was fetched is simply
        ' dropped.
        If (Not (Me.GetVendorCertificationStepsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetVendorCertificationStepsCompleted(Me, New GetVendorCertificationStepsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Unlike GetVendorCertificationSteps, which returns a DataSet, this takes its data as XML
    ''' text. A caller holding a DataSet must serialize it first.
    ''' </summary>
    <CompressionSoapExtension()> _
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveVendorCertificationSteps", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function SaveVendorCertificationSteps(ByVal VendorCertificationStepsXML As String) As String
        ' The XML is escaped as string content inside the SOAP body, so it does not need to match
        ' the request's namespaces.
        Dim results() As Object = Me.Invoke("SaveVendorCertificationSteps", New Object() {VendorCertificationStepsXML})
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Starts the save and returns immediately. Pair it with EndSaveVendorCertificationSteps to get
    ''' the server's reply or its failure.
    ''' </summary>
    Public Function BeginSaveVendorCertificationSteps(ByVal VendorCertificationStepsXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("SaveVendorCertificationSteps", New Object() {VendorCertificationStepsXML}, callback, asyncState)
    End Function

    Public Function EndSaveVendorCertificationSteps(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Delegates to the overload below with Nothing as userState.
    ''' </summary>
    Public Overloads Sub SaveVendorCertificationStepsAsync(ByVal VendorCertificationStepsXML As String)
        Me.SaveVendorCertificationStepsAsync(VendorCertificationStepsXML, Nothing)
    End Sub

    Public Overloads Sub SaveVendorCertificationStepsAsync(ByVal VendorCertificationStepsXML As String, ByVal userState As Object)
        If (Me.SaveVendorCertificationStepsOperationCompleted Is Nothing) Then
            Me.SaveVendorCertificationStepsOperationCompleted = AddressOf Me.OnSaveVendorCertificationStepsOperationCompleted
        End If
        ' The completed event carries this call's userState, which lets a handler tell which save
        ' finished when several are pending.
        Me.InvokeAsync("SaveVendorCertificationSteps", New Object() {VendorCertificationStepsXML}, Me.SaveVendorCertificationStepsOperationCompleted, userState)
    End Sub

    Private Sub OnSaveVendorCertificationStepsOperationCompleted(ByVal arg As Object)
        ' The check reads the event's implicit backing field. Removing every handler sets it back
        ' to Nothing, and results are dropped again.
        If (Not (Me.SaveVendorCertificationStepsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent SaveVendorCertificationStepsCompleted(Me, New SaveVendorCertificationStepsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' VendorID is sent as a String and the proxy applies no format check to it. An empty or
    ''' malformed ID reaches the server as given.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetCompletedVendorCertificationSteps", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    <CompressionSoapExtension()> _
    Public Function GetCompletedVendorCertificationSteps(ByVal VendorID As String, ByVal StartDate As Date, ByVal EndDate As Date) As DataSet
        ' StartDate and EndDate are both Date, so a swapped pair still compiles. The range is
        ' passed as given, with no ordering check here.
        Dim results() As Object = Me.Invoke("GetCompletedVendorCertificationSteps", New Object() {VendorID, StartDate, EndDate})
        ' Nothing, rather than an empty DataSet, comes back for a nil reply, so test for Nothing
        ' before reading tables.
        Return CType(results(0), DataSet)
    End Function

    ''' <summary>
    ''' Both dates are copied into the array when Begin is called, so changing the caller's
    ''' variables afterwards does not change the requested range.
    ''' </summary>
    Public Function BeginGetCompletedVendorCertificationSteps(ByVal VendorID As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetCompletedVendorCertificationSteps", New Object() {VendorID, StartDate, EndDate}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Any fault from the server, such as a rejected range, is rethrown here rather than in the
    ''' callback.
    ''' </summary>
    Public Function EndGetCompletedVendorCertificationSteps(ByVal asyncResult As System.IAsyncResult) As DataSet
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), DataSet)
    End Function

    ''' <summary>
    ''' Passes VendorID, StartDate and EndDate unchanged, with Nothing as userState.
    ''' </summary>
    Public Overloads Sub GetCompletedVendorCertificationStepsAsync(ByVal VendorID As String, ByVal StartDate As Date, ByVal EndDate As Date)
        Me.GetCompletedVendorCertificationStepsAsync(VendorID, StartDate, EndDate, Nothing)
    End Sub

    Public Overloads Sub GetCompletedVendorCertificationStepsAsync(ByVal VendorID As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal userState As Object)
        If (Me.GetCompletedVendorCertificationStepsOperationCompleted Is Nothing) Then
            Me.GetCompletedVendorCertificationStepsOperationCompleted = AddressOf Me.OnGetCompletedVendorCertificationStepsOperationCompleted
        End If
        ' The argument order VendorID, StartDate, EndDate matches the blocking and Begin forms and
        ' must stay the same in all three.
        Me.InvokeAsync("GetCompletedVendorCertificationSteps", New Object() {VendorID, StartDate, EndDate}, Me.GetCompletedVendorCertificationStepsOperationCompleted, userState)
    End Sub

    Private Sub OnGetCompletedVendorCertificationStepsOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetCompletedVendorCertificationStepsCompletedEvent) Is Nothing) Then
            ' Results, Error, Cancelled and UserState from the base class go unchanged into the
            ' typed args for GetCompletedVendorCertificationStepsCompleted.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetCompletedVendorCertificationStepsCompleted(Me, New GetCompletedVendorCertificationStepsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Takes a single FollowupID string and returns a DataSet. The proxy does not check the ID
    ''' before sending it.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetCustomActivity", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    <CompressionSoapExtension()> _
    Public Function GetCustomActivity(ByVal FollowupID As String) As DataSet
        Dim results() As Object = Me.Invoke("GetCustomActivity", New Object() {FollowupID})
        ' A nil reply gives Nothing rather than an empty DataSet.
        Return CType(results(0), DataSet)
    End Function

    ''' <summary>
    ''' Begin returns an IAsyncResult whose AsyncState is the asyncState passed in, which lets a
    ''' shared callback identify this request.
    ''' </summary>
    Public Function BeginGetCustomActivity(ByVal FollowupID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetCustomActivity", New Object() {FollowupID}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Blocks until the reply arrives if the call is still running, then returns the DataSet or
    ''' rethrows the failure.
    ''' </summary>
    Public Function EndGetCustomActivity(ByVal asyncResult As System.IAsyncResult) As DataSet
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), DataSet)
    End Function

    Public Overloads Sub GetCustomActivityAsync(ByVal FollowupID As String)
        Me.GetCustomActivityAsync(FollowupID, Nothing)
    End Sub

    ''' <summary>
    ''' Wires up OnGetCustomActivityOperationCompleted on first use, then starts the request. The
    ''' DataSet is reported only through GetCustomActivityCompleted.
    ''' </summary>
    Public Overloads Sub GetCustomActivityAsync(ByVal FollowupID As String, ByVal userState As Object)
        If (Me.GetCustomActivityOperationCompleted Is Nothing) Then
            Me.GetCustomActivityOperationCompleted = AddressOf Me.OnGetCustomActivityOperationCompleted
        End If
        Me.InvokeAsync("GetCustomActivity", New Object() {FollowupID}, Me.GetCustomActivityOperationCompleted, userState)
    End Sub

    Private Sub OnGetCustomActivityOperationCompleted(ByVal arg As Object)
        ' The handler is skipped when no listener is attached, so the fetched DataSet is discarded
        ' in that case.
        If (Not (Me.GetCustomActivityCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetCustomActivityCompleted(Me, New GetCustomActivityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Two Date and two Integer parameters sit side by side, so swapping StartDate with
    ''' ActivityDate or ParentID with StepID still compiles. Values are matched by position, so this
    ''' order must stay the same in every variant below.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveCustomActivity", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    <CompressionSoapExtension()> _
    Public Function SaveCustomActivity(ByVal StartDate As Date, ByVal ParentID As Integer, ByVal IsParentEvent As Boolean, ByVal VendorID As String, ByVal ActivityDate As Date, ByVal StepID As Integer) As String
        ' The array order must match this method's parameter list, since Invoke pairs each value
        ' with the declared parameter at the same position.
        Dim results() As Object = Me.Invoke("SaveCustomActivity", New Object() {StartDate, ParentID, IsParentEvent, VendorID, ActivityDate, StepID})
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' The six operation values come before callback and asyncState, in the same order as the
    ''' blocking form.
    ''' </summary>
    Public Function BeginSaveCustomActivity(ByVal StartDate As Date, ByVal ParentID As Integer, ByVal IsParentEvent As Boolean, ByVal VendorID As String, ByVal ActivityDate As Date, ByVal StepID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("SaveCustomActivity", New Object() {StartDate, ParentID, IsParentEvent, VendorID, ActivityDate, StepID}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Returns the server's string reply for the save, or rethrows its fault, for the IAsyncResult
    ''' from BeginSaveCustomActivity.
    ''' </summary>
    Public Function EndSaveCustomActivity(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Forwards all six values unchanged and adds Nothing as userState.
    ''' </summary>
    Public Overloads Sub SaveCustomActivityAsync(ByVal StartDate As Date, ByVal ParentID As Integer, ByVal IsParentEvent As Boolean, ByVal VendorID As String, ByVal ActivityDate As Date, ByVal StepID As Integer)
        Me.SaveCustomActivityAsync(StartDate, ParentID, IsParentEvent, VendorID, ActivityDate, StepID, Nothing)
    End Sub

    ''' <summary>
    ''' Wires up OnSaveCustomActivityOperationCompleted on first use and then starts the call. The
    ''' string result is reported only through that delegate.
    ''' </summary>
    Public Overloads Sub SaveCustomActivityAsync(ByVal StartDate As Date, ByVal ParentID As Integer, ByVal IsParentEvent As Boolean, ByVal VendorID As String, ByVal ActivityDate As Date, ByVal StepID As Integer, ByVal userState As Object)
        If (Me.SaveCustomActivityOperationCompleted Is Nothing) Then
            Me.SaveCustomActivityOperationCompleted = AddressOf Me.OnSaveCustomActivityOperationCompleted
        End If
        ' IsParentEvent is written as xsd:boolean, so it travels as true or false rather than as 0
        ' or 1.
        Me.InvokeAsync("SaveCustomActivity", New Object() {StartDate, ParentID, IsParentEvent, VendorID, ActivityDate, StepID}, Me.SaveCustomActivityOperationCompleted, userState)
    End Sub

End Class

End Namespace
