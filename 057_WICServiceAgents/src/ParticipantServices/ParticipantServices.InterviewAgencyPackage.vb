' Client-side proxy calls to a participant web service over SOAP, built on SoapHttpClientProtocol,
' with each remote operation exposed in up to four forms. The blocking form calls Invoke and
' converts element 0 of the returned array. The Begin and End pair wraps BeginInvoke and
' EndInvoke. The event form calls InvokeAsync with a per-operation SendOrPostCallback stored in a
' field, and that callback turns the completion data into the operation's Completed event. Every
' form passes its arguments as a positional Object array and looks up the SOAP metadata by the
' operation-name string. Results come back as strings and are never parsed here.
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
        ''' Completion callback for the event-based risk-factor call. InvokeAsync hands it an
        ''' InvokeCompletedEventArgs boxed as Object, and it turns that into the operation's own
        ''' event arguments before raising HasChangeInRiskfactorsCompleted.
        ''' </summary>
        Private Sub OnHasChangeInRiskfactorsOperationCompleted(ByVal arg As Object)
            ' HasChangeInRiskfactorsCompletedEvent is the delegate field Visual Basic creates
            ' behind the event. When it is Nothing no handler is attached, so the cast and the
            ' allocation are skipped and the result is dropped, including any error it carries.
            If (Not (Me.HasChangeInRiskfactorsCompletedEvent) Is Nothing) Then
                ' The direct cast throws InvalidCastException for any other argument type, so this
                ' method relies on being wired only through InvokeAsync.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded unchanged. A server fault
                ' or network failure reaches handlers through Error, not as a thrown exception,
                ' and UserState lets a handler match the event to the call that started it.
                RaiseEvent HasChangeInRiskfactorsCompleted(Me, New HasChangeInRiskfactorsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SoapDocumentMethodAttribute fixes the SOAP action, the request and response namespaces,
        ''' literal use and the wrapped style, so both arguments travel as child elements of one
        ''' element named after the operation. The Begin and Async forms reach this metadata through
        ''' the name string they pass to the base class. CompressionSoapExtensionAttribute sits on
        ''' every web method in this file, so a change to it affects all of them.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DoesPregnantOrInfantHasMedicaid", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DoesPregnantOrInfantHasMedicaid(ByVal householdid As String, ByVal screenDate As Date) As String
            ' Invoke blocks until the response arrives and throws on a SOAP fault or network
            ' error. Values are matched to parameters by position, so the array order must follow
            ' the signature. screenDate is a Date value and cannot be Nothing, so an unset date is
            ' still sent, as the minimum Date.
            Dim results() As Object = Me.Invoke("DoesPregnantOrInfantHasMedicaid", New Object() {householdid, screenDate})
            ' Element 0 holds the operation's return value. A missing value comes back as Nothing,
            ' and CType passes it through unchanged.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same request and returns at once. The callback is not marshalled back to the
        ''' caller's synchronization context, and asyncState is available afterwards through the
        ''' returned IAsyncResult.
        ''' </summary>
        Public Function BeginDoesPregnantOrInfantHasMedicaid(ByVal householdid As String, ByVal screenDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DoesPregnantOrInfantHasMedicaid", New Object() {householdid, screenDate}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Needs the IAsyncResult returned by BeginDoesPregnantOrInfantHasMedicaid. It blocks if
        ''' the call is still running, and it rethrows any fault from the call, so errors in the
        ''' Begin form surface only here.
        ''' </summary>
        Public Function EndDoesPregnantOrInfantHasMedicaid(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so handlers of overlapping calls started through this
        ''' overload cannot tell them apart by state.
        ''' </summary>
        Public Overloads Sub DoesPregnantOrInfantHasMedicaidAsync(ByVal householdid As String, ByVal screenDate As Date)
            Me.DoesPregnantOrInfantHasMedicaidAsync(householdid, screenDate, Nothing)
        End Sub
        
        Public Overloads Sub DoesPregnantOrInfantHasMedicaidAsync(ByVal householdid As String, ByVal screenDate As Date, ByVal userState As Object)
            ' The callback delegate is created on first use and kept in the field, so later calls
            ' of this operation reuse one SendOrPostCallback instead of allocating a new one each
            ' time.
            If (Me.DoesPregnantOrInfantHasMedicaidOperationCompleted Is Nothing) Then
                Me.DoesPregnantOrInfantHasMedicaidOperationCompleted = AddressOf Me.OnDoesPregnantOrInfantHasMedicaidOperationCompleted
            End If
            ' InvokeAsync returns immediately. The base class captures the current synchronization
            ' context and posts the callback to it, so in a Windows Forms or WPF caller the
            ' Completed handler runs on the UI thread.
            Me.InvokeAsync("DoesPregnantOrInfantHasMedicaid", New Object() {householdid, screenDate}, Me.DoesPregnantOrInfantHasMedicaidOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Same unpacking as the risk-factor handler, producing
        ''' DoesPregnantOrInfantHasMedicaidCompletedEventArgs.
        ''' </summary>
        Private Sub OnDoesPregnantOrInfantHasMedicaidOperationCompleted(ByVal arg As Object)
            If (Not (Me.DoesPregnantOrInfantHasMedicaidCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DoesPregnantOrInfantHasMedicaidCompleted(Me, New DoesPregnantOrInfantHasMedicaidCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same binding as the Medicaid check, but for a one-argument operation. The order in which
        ''' the two attributes are listed has no effect.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetPostpartumId", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetPostpartumId(ByVal statewicid As String) As String
            ' The lookup is keyed by statewicid alone. The string result is returned without any
            ' check for Nothing or empty, so callers must handle both cases themselves.
            Dim results() As Object = Me.Invoke("GetPostpartumId", New Object() {statewicid})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form of the postpartum id lookup. Any failure is held until EndGetPostpartumId is
        ''' called.
        ''' </summary>
        Public Function BeginGetPostpartumId(ByVal statewicid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPostpartumId", New Object() {statewicid}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Converts element 0 exactly as the blocking form does, so both paths yield the same
        ''' string.
        ''' </summary>
        Public Function EndGetPostpartumId(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetPostpartumIdAsync(ByVal statewicid As String)
            Me.GetPostpartumIdAsync(statewicid, Nothing)
        End Sub
        
        ''' <summary>
        ''' A non-null userState must not already belong to another pending call on this instance.
        ''' The base class tracks outstanding calls by that object and rejects a duplicate.
        ''' </summary>
        Public Overloads Sub GetPostpartumIdAsync(ByVal statewicid As String, ByVal userState As Object)
            If (Me.GetPostpartumIdOperationCompleted Is Nothing) Then
                Me.GetPostpartumIdOperationCompleted = AddressOf Me.OnGetPostpartumIdOperationCompleted
            End If
            ' Only statewicid goes into the array; userState stays on the client and comes back in
            ' the completion arguments.
            Me.InvokeAsync("GetPostpartumId", New Object() {statewicid}, Me.GetPostpartumIdOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPostpartumIdOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPostpartumIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' GetPostpartumIdCompletedEventArgs receives the raw Results array, so the string
                ' is taken from it when a handler reads the result.
                RaiseEvent GetPostpartumIdCompleted(Me, New GetPostpartumIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetPostpartum", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetPostpartum(ByVal postpartumid As String) As String
            ' A fault returned by the server is thrown from Invoke as a SoapException, so callers
            ' of this blocking form need their own exception handling.
            Dim results() As Object = Me.Invoke("GetPostpartum", New Object() {postpartumid})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' No argument is checked on the client. A Nothing postpartumid is sent as is, and any
        ''' rejection appears when EndGetPostpartum runs.
        ''' </summary>
        Public Function BeginGetPostpartum(ByVal postpartumid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPostpartum", New Object() {postpartumid}, callback, asyncState)
        End Function
        
        Public Function EndGetPostpartum(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetPostpartumAsync(ByVal postpartumid As String)
            Me.GetPostpartumAsync(postpartumid, Nothing)
        End Sub
        
        ''' <summary>
        ''' The callback field is separate per operation, so wiring GetPostpartum does not affect
        ''' the GetPostpartumId callback.
        ''' </summary>
        Public Overloads Sub GetPostpartumAsync(ByVal postpartumid As String, ByVal userState As Object)
            If (Me.GetPostpartumOperationCompleted Is Nothing) Then
                Me.GetPostpartumOperationCompleted = AddressOf Me.OnGetPostpartumOperationCompleted
            End If
            Me.InvokeAsync("GetPostpartum", New Object() {postpartumid}, Me.GetPostpartumOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPostpartumOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPostpartumCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised on the context captured when GetPostpartumAsync was called, not on the
                ' thread that received the response.
                RaiseEvent GetPostpartumCompleted(Me, New GetPostpartumCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetWorkOnSiteEducationTopics", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetWorkOnSiteEducationTopics() As String
            ' New Object(-1) {} declares an array whose upper bound is -1, which means zero
            ' elements. The operation takes no parameters, so the wrapped request is just an empty
            ' element named after the operation.
            Dim results() As Object = Me.Invoke("GetWorkOnSiteEducationTopics", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetWorkOnSiteEducationTopics(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form needs the same empty array. Its element count must match the
            ' parameter count of GetWorkOnSiteEducationTopics, which is zero.
            Return Me.BeginInvoke("GetWorkOnSiteEducationTopics", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetWorkOnSiteEducationTopics(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Even with no arguments, this overload forwards to the userState overload, so there is a
        ''' single InvokeAsync call site to maintain.
        ''' </summary>
        Public Overloads Sub GetWorkOnSiteEducationTopicsAsync()
            Me.GetWorkOnSiteEducationTopicsAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetWorkOnSiteEducationTopicsAsync(ByVal userState As Object)
            If (Me.GetWorkOnSiteEducationTopicsOperationCompleted Is Nothing) Then
                Me.GetWorkOnSiteEducationTopicsOperationCompleted = AddressOf Me.OnGetWorkOnSiteEducationTopicsOperationCompleted
            End If
            ' Same empty argument array as the blocking form; only the callback and userState
            ' differ.
            Me.InvokeAsync("GetWorkOnSiteEducationTopics", New Object(-1) {}, Me.GetWorkOnSiteEducationTopicsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetWorkOnSiteEducationTopicsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetWorkOnSiteEducationTopicsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetWorkOnSiteEducationTopicsCompleted(Me, New GetWorkOnSiteEducationTopicsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetSecondaryEducationTopics", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSecondaryEducationTopics(ByVal contactMethod As String, ByVal contactType As String, ByVal wicStatus As String, ByVal active As Boolean) As String
            ' Four values go out in signature order: three strings and the Boolean active flag.
            ' active is a value type and cannot be left out, so every request carries either true
            ' or false for it.
            Dim results() As Object = Me.Invoke("GetSecondaryEducationTopics", New Object() {contactMethod, contactType, wicStatus, active})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The parameter list repeats the blocking form's and adds callback and asyncState at the
        ''' end. The array must keep the same four-value order.
        ''' </summary>
        Public Function BeginGetSecondaryEducationTopics(ByVal contactMethod As String, ByVal contactType As String, ByVal wicStatus As String, ByVal active As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSecondaryEducationTopics", New Object() {contactMethod, contactType, wicStatus, active}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the call started by BeginGetSecondaryEducationTopics finishes, then returns
        ''' element 0 as a string.
        ''' </summary>
        Public Function EndGetSecondaryEducationTopics(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Swapping two of the three string arguments here would still compile, so keep the
        ''' forwarded order identical to the signature.
        ''' </summary>
        Public Overloads Sub GetSecondaryEducationTopicsAsync(ByVal contactMethod As String, ByVal contactType As String, ByVal wicStatus As String, ByVal active As Boolean)
            Me.GetSecondaryEducationTopicsAsync(contactMethod, contactType, wicStatus, active, Nothing)
        End Sub
        
        Public Overloads Sub GetSecondaryEducationTopicsAsync(ByVal contactMethod As String, ByVal contactType As String, ByVal wicStatus As String, ByVal active As Boolean, ByVal userState As Object)
            If (Me.GetSecondaryEducationTopicsOperationCompleted Is Nothing) Then
                Me.GetSecondaryEducationTopicsOperationCompleted = AddressOf Me.OnGetSecondaryEducationTopicsOperationCompleted
            End If
            ' The Boolean is boxed into the Object array along with the strings; the serializer
            ' writes it as an XML boolean.
            Me.InvokeAsync("GetSecondaryEducationTopics", New Object() {contactMethod, contactType, wicStatus, active}, Me.GetSecondaryEducationTopicsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSecondaryEducationTopicsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSecondaryEducationTopicsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Event arguments are built only when a handler is attached, as in the other
                ' completion callbacks.
                RaiseEvent GetSecondaryEducationTopicsCompleted(Me, New GetSecondaryEducationTopicsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/CreateChildOrWoman", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub CreateChildOrWoman(ByVal wicStatus As String, ByVal stateWicid As String, ByVal dateofbirth As Date, ByVal gender As String, ByVal authrepfirstname As String, ByVal authreplastname As String)
            ' The operation returns nothing, so the result array from Invoke is ignored. Success
            ' is shown only by the absence of an exception.
            Me.Invoke("CreateChildOrWoman", New Object() {wicStatus, stateWicid, dateofbirth, gender, authrepfirstname, authreplastname})
        End Sub
        
        ''' <summary>
        ''' dateofbirth is a Date value and always has a value, so the minimum Date is sent when the
        ''' caller never set it.
        ''' </summary>
        Public Function BeginCreateChildOrWoman(ByVal wicStatus As String, ByVal stateWicid As String, ByVal dateofbirth As Date, ByVal gender As String, ByVal authrepfirstname As String, ByVal authreplastname As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CreateChildOrWoman", New Object() {wicStatus, stateWicid, dateofbirth, gender, authrepfirstname, authreplastname}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' This must still be called even though nothing is returned, because it is where a fault
        ''' from the Begin form is rethrown.
        ''' </summary>
        Public Sub EndCreateChildOrWoman(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub CreateChildOrWomanAsync(ByVal wicStatus As String, ByVal stateWicid As String, ByVal dateofbirth As Date, ByVal gender As String, ByVal authrepfirstname As String, ByVal authreplastname As String)
            Me.CreateChildOrWomanAsync(wicStatus, stateWicid, dateofbirth, gender, authrepfirstname, authreplastname, Nothing)
        End Sub
        
        Public Overloads Sub CreateChildOrWomanAsync(ByVal wicStatus As String, ByVal stateWicid As String, ByVal dateofbirth As Date, ByVal gender As String, ByVal authrepfirstname As String, ByVal authreplastname As String, ByVal userState As Object)
            If (Me.CreateChildOrWomanOperationCompleted Is Nothing) Then
                Me.CreateChildOrWomanOperationCompleted = AddressOf Me.OnCreateChildOrWomanOperationCompleted
            End If
            ' Six values in signature order; the two name strings sit last, after gender.
            Me.InvokeAsync("CreateChildOrWoman", New Object() {wicStatus, stateWicid, dateofbirth, gender, authrepfirstname, authreplastname}, Me.CreateChildOrWomanOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateChildOrWomanOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateChildOrWomanCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Uses the framework's AsyncCompletedEventArgs rather than an operation-specific
                ' type, because there is no result to carry; invokeArgs.Results is not forwarded.
                RaiseEvent CreateChildOrWomanCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action string is split over two lines with the &amp; _ continuation, and the pieces
        ''' are joined into one constant. Editing either half changes the action the server must
        ''' match.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetInterviewAgencyPackageEditPoi"& _ 
            "nt", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInterviewAgencyPackageEditPoint(ByVal pAgencyID As String, ByVal pInterviewType As String) As String
            ' pAgencyID and pInterviewType are sent in that order as the two children of the
            ' wrapped request.
            Dim results() As Object = Me.Invoke("GetInterviewAgencyPackageEditPoint", New Object() {pAgencyID, pInterviewType})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The Begin form takes the same two strings, followed by callback and asyncState.
        ''' </summary>
        Public Function BeginGetInterviewAgencyPackageEditPoint(ByVal pAgencyID As String, ByVal pInterviewType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetInterviewAgencyPackageEditPoint", New Object() {pAgencyID, pInterviewType}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The edit-point string is returned exactly as received, with no client-side
        ''' interpretation.
        ''' </summary>
        Public Function EndGetInterviewAgencyPackageEditPoint(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetInterviewAgencyPackageEditPointAsync(ByVal pAgencyID As String, ByVal pInterviewType As String)
            Me.GetInterviewAgencyPackageEditPointAsync(pAgencyID, pInterviewType, Nothing)
        End Sub
        
        Public Overloads Sub GetInterviewAgencyPackageEditPointAsync(ByVal pAgencyID As String, ByVal pInterviewType As String, ByVal userState As Object)
            If (Me.GetInterviewAgencyPackageEditPointOperationCompleted Is Nothing) Then
                Me.GetInterviewAgencyPackageEditPointOperationCompleted = AddressOf Me.OnGetInterviewAgencyPackageEditPointOperationCompleted
            End If
            ' The callback field was set just above, so it is never Nothing when handed to
            ' InvokeAsync.
            Me.InvokeAsync("GetInterviewAgencyPackageEditPoint", New Object() {pAgencyID, pInterviewType}, Me.GetInterviewAgencyPackageEditPointOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetInterviewAgencyPackageEditPointOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInterviewAgencyPackageEditPointCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' GetInterviewAgencyPackageEditPointCompletedEventArgs wraps the same Results
                ' array that the blocking form reads directly.
                RaiseEvent GetInterviewAgencyPackageEditPointCompleted(Me, New GetInterviewAgencyPackageEditPointCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetInterviewAgencyPackageData", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetInterviewAgencyPackageData(ByVal pInterviewAgencyIDs As String, ByVal pAgencyIDs As String, ByVal pWicStatusIDs As String, ByVal pAgeCategoryIDs As String, ByVal pBreastfeedingAmountIDs As String, ByVal pInterviewIDs As String, ByVal pInterviewTypes As String, ByVal pQuestionIDs As String, ByVal pQuestionTypes As String, ByVal pQuestionName As String, ByVal pQuestionText As String, ByVal pQuestionEffectiveBefore As Date, ByVal pQuestionEffectiveAfter As Date, ByVal pQuestionEndsBefore As Date, ByVal pQuestionEndsAfter As Date, ByVal pAnswerIDs As String, ByVal pAnswerTypes As String, ByVal pAnswerText As String) As String
            ' Eighteen values go out by position, with the four Date filters in positions 12
            ' through 15. Dates cannot be Nothing, so every request carries all four date values.
            ' The list appears again in the Begin array, the Async array and the forwarding call,
            ' so adding or reordering a parameter means changing all of them in step.
            Dim results() As Object = Me.Invoke("GetInterviewAgencyPackageData", New Object() {pInterviewAgencyIDs, pAgencyIDs, pWicStatusIDs, pAgeCategoryIDs, pBreastfeedingAmountIDs, pInterviewIDs, pInterviewTypes, pQuestionIDs, pQuestionTypes, pQuestionName, pQuestionText, pQuestionEffectiveBefore, pQuestionEffectiveAfter, pQuestionEndsBefore, pQuestionEndsAfter, pAnswerIDs, pAnswerTypes, pAnswerText})
            ' Only element 0 is read, so the server's answer comes back as a single string.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetInterviewAgencyPackageData(ByVal pInterviewAgencyIDs As String, ByVal pAgencyIDs As String, ByVal pWicStatusIDs As String, ByVal pAgeCategoryIDs As String, ByVal pBreastfeedingAmountIDs As String, ByVal pInterviewIDs As String, ByVal pInterviewTypes As String, ByVal pQuestionIDs As String, ByVal pQuestionTypes As String, ByVal pQuestionName As String, ByVal pQuestionText As String, ByVal pQuestionEffectiveBefore As Date, ByVal pQuestionEffectiveAfter As Date, ByVal pQuestionEndsBefore As Date, ByVal pQuestionEndsAfter As Date, ByVal pAnswerIDs As String, ByVal pAnswerTypes As String, ByVal pAnswerText As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same eighteen values and order as the blocking form, with callback and asyncState
            ' appended after pAnswerText.
            Return Me.BeginInvoke("GetInterviewAgencyPackageData", New Object() {pInterviewAgencyIDs, pAgencyIDs, pWicStatusIDs, pAgeCategoryIDs, pBreastfeedingAmountIDs, pInterviewIDs, pInterviewTypes, pQuestionIDs, pQuestionTypes, pQuestionName, pQuestionText, pQuestionEffectiveBefore, pQuestionEffectiveAfter, pQuestionEndsBefore, pQuestionEndsAfter, pAnswerIDs, pAnswerTypes, pAnswerText}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the same single string the blocking form would have returned for the call that
        ''' produced asyncResult.
        ''' </summary>
        Public Function EndGetInterviewAgencyPackageData(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetInterviewAgencyPackageDataAsync(ByVal pInterviewAgencyIDs As String, ByVal pAgencyIDs As String, ByVal pWicStatusIDs As String, ByVal pAgeCategoryIDs As String, ByVal pBreastfeedingAmountIDs As String, ByVal pInterviewIDs As String, ByVal pInterviewTypes As String, ByVal pQuestionIDs As String, ByVal pQuestionTypes As String, ByVal pQuestionName As String, ByVal pQuestionText As String, ByVal pQuestionEffectiveBefore As Date, ByVal pQuestionEffectiveAfter As Date, ByVal pQuestionEndsBefore As Date, ByVal pQuestionEndsAfter As Date, ByVal pAnswerIDs As String, ByVal pAnswerTypes As String, ByVal pAnswerText As String)
            ' Forwards every argument in order and adds Nothing as userState. A swap between any
            ' two of the fifteen String parameters compiles without error and sends the wrong
            ' filter.
            Me.GetInterviewAgencyPackageDataAsync(pInterviewAgencyIDs, pAgencyIDs, pWicStatusIDs, pAgeCategoryIDs, pBreastfeedingAmountIDs, pInterviewIDs, pInterviewTypes, pQuestionIDs, pQuestionTypes, pQuestionName, pQuestionText, pQuestionEffectiveBefore, pQuestionEffectiveAfter, pQuestionEndsBefore, pQuestionEndsAfter, pAnswerIDs, pAnswerTypes, pAnswerText, Nothing)
        End Sub
        
        Public Overloads Sub GetInterviewAgencyPackageDataAsync(ByVal pInterviewAgencyIDs As String, ByVal pAgencyIDs As String, ByVal pWicStatusIDs As String, ByVal pAgeCategoryIDs As String, ByVal pBreastfeedingAmountIDs As String, ByVal pInterviewIDs As String, ByVal pInterviewTypes As String, ByVal pQuestionIDs As String, ByVal pQuestionTypes As String, ByVal pQuestionName As String, ByVal pQuestionText As String, ByVal pQuestionEffectiveBefore As Date, ByVal pQuestionEffectiveAfter As Date, ByVal pQuestionEndsBefore As Date, ByVal pQuestionEndsAfter As Date, ByVal pAnswerIDs As String, ByVal pAnswerTypes As String, ByVal pAnswerText As String, ByVal userState As Object)
            If (Me.GetInterviewAgencyPackageDataOperationCompleted Is Nothing) Then
                Me.GetInterviewAgencyPackageDataOperationCompleted = AddressOf Me.OnGetInterviewAgencyPackageDataOperationCompleted
            End If
            ' This array must match the one in the blocking form element by element, because the
            ' server binds values by position under the wrapped style.
            Me.InvokeAsync("GetInterviewAgencyPackageData", New Object() {pInterviewAgencyIDs, pAgencyIDs, pWicStatusIDs, pAgeCategoryIDs, pBreastfeedingAmountIDs, pInterviewIDs, pInterviewTypes, pQuestionIDs, pQuestionTypes, pQuestionName, pQuestionText, pQuestionEffectiveBefore, pQuestionEffectiveAfter, pQuestionEndsBefore, pQuestionEndsAfter, pAnswerIDs, pAnswerTypes, pAnswerText}, Me.GetInterviewAgencyPackageDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetInterviewAgencyPackageDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInterviewAgencyPackageDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' As in the other operations, a failed call reaches handlers through Error; the
                ' result is not thrown here.
                RaiseEvent GetInterviewAgencyPackageDataCompleted(Me, New GetInterviewAgencyPackageDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveInterviewAgencyPackageData", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveInterviewAgencyPackageData(ByVal pInterviewAgencyPackageXml As String, ByVal pModifyUserId As String) As String
            ' The package XML is passed as a plain string, so the serializer escapes it as text
            ' inside the request and nothing on the client validates it. pModifyUserId is sent
            ' alongside it.
            Dim results() As Object = Me.Invoke("SaveInterviewAgencyPackageData", New Object() {pInterviewAgencyPackageXml, pModifyUserId})
            ' The returned string is handed back unexamined, so the caller decides what it means.
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
