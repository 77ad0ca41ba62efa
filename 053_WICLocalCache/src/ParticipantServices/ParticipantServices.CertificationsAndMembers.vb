' Client-side proxy that calls a remote SOAP service over HTTP through SoapHttpClientProtocol,
' covering certification, member, alert, risk-factor, voucher-certification and health-note
' operations. Operations are offered as a blocking method that calls Invoke, a Begin/End pair over
' the IAsyncResult pattern, and Async overloads that call InvokeAsync and report back through a
' Completed event. The blocking method's attributes govern serialization on all of these paths,
' because Invoke, BeginInvoke and InvokeAsync look the operation up by the method-name string they
' are given. The only state kept between calls is one lazily created completion delegate per
' operation, reused by every later Async call, plus the event subscriptions that the completion
' handlers check.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ParticipantServices
    
    Partial Public Class ParticipantServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The framework calls this once an XferParticipant async call finishes, on the
        ''' synchronization context captured when InvokeAsync started. Unlike the other handlers
        ''' here, it wraps the outcome in plain AsyncCompletedEventArgs, so subscribers get Error,
        ''' Cancelled and UserState but no returned value.
        ''' </summary>
        Private Sub OnXferParticipantOperationCompleted(ByVal arg As Object)
            ' XferParticipantCompletedEvent is the backing delegate VB creates for the event. It
            ' is Nothing while no handler is attached, and in that case the outcome, including any
            ' Error, is dropped without being raised.
            If (Not (Me.XferParticipantCompletedEvent) Is Nothing) Then
                ' The outcome arrives typed as Object. The cast assumes InvokeCompletedEventArgs,
                ' which is what InvokeAsync hands to its callback.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent XferParticipantCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The first attribute argument is the SOAPAction header value. Literal means the body
        ''' follows the schema without SOAP encoding. Wrapped means the parameters become child
        ''' elements of one element named after the operation. CompressionSoapExtensionAttribute is
        ''' attached too, so whatever it applies covers this operation on the sync, Begin/End and
        ''' Async paths alike.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetCertificationRiskFactors", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetCertificationRiskFactors(ByVal certificationId As Integer) As String
            ' Invoke serializes the array by position against this method's declared parameters,
            ' so the array order must match the signature. For certificationId 42, the body
            ' carries a GetCertificationRiskFactors element with a single certificationId child
            ' holding 42. A SOAP fault surfaces as a thrown SoapException, not as a result.
            Dim results() As Object = Me.Invoke("GetCertificationRiskFactors", New Object() {certificationId})
            ' In a wrapped response, results(0) is the return value, and any out parameters would
            ' follow it. The value is handed back as a raw string, and any parsing is left to the
            ' caller.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking. The callback runs when the response arrives,
        ''' and asyncState rides along on the returned IAsyncResult. The call is not finished until
        ''' EndGetCertificationRiskFactors receives this same IAsyncResult.
        ''' </summary>
        Public Function BeginGetCertificationRiskFactors(ByVal certificationId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCertificationRiskFactors", New Object() {certificationId}, callback, asyncState)
        End Function
        
        Public Function EndGetCertificationRiskFactors(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke blocks if the response has not yet arrived. It rethrows any transport
            ' error or SOAP fault from the call, so exceptions surface here rather than in the
            ' Begin method.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passing Nothing as userState means a completion handler cannot tell apart several
        ''' concurrent calls started through this overload.
        ''' </summary>
        Public Overloads Sub GetCertificationRiskFactorsAsync(ByVal certificationId As Integer)
            Me.GetCertificationRiskFactorsAsync(certificationId, Nothing)
        End Sub
        
        Public Overloads Sub GetCertificationRiskFactorsAsync(ByVal certificationId As Integer, ByVal userState As Object)
            ' The completion delegate is built on first use and stored in the field. Every later
            ' call reuses that one delegate instead of allocating a new one.
            If (Me.GetCertificationRiskFactorsOperationCompleted Is Nothing) Then
                Me.GetCertificationRiskFactorsOperationCompleted = AddressOf Me.OnGetCertificationRiskFactorsOperationCompleted
            End If
            ' InvokeAsync returns at once. When the response arrives, the stored delegate is
            ' invoked and forwards the outcome to GetCertificationRiskFactorsCompleted. userState
            ' is handed back untouched in the event args.
            Me.InvokeAsync("GetCertificationRiskFactors", New Object() {certificationId}, Me.GetCertificationRiskFactorsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handlers attached to the completed event run on the context captured when the call
        ''' started, so under a UI context they run on the UI thread.
        ''' </summary>
        Private Sub OnGetCertificationRiskFactorsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCertificationRiskFactorsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' invokeArgs.Results is the same object array a synchronous Invoke would return.
                ' The typed event args therefore receive the return value at index 0, along with
                ' Error, Cancelled and UserState.
                RaiseEvent GetCertificationRiskFactorsCompleted(Me, New GetCertificationRiskFactorsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as the risk-factor lookup, but with its own SOAPAction and operation element.
        ''' The method name must equal the "GetCertification" string passed to Invoke, or the call
        ''' cannot find these attributes.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetCertification", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetCertification(ByVal certificationId As Integer) As String
            ' For certificationId 7, one certificationId element holding 7 is sent, and one string
            ' is expected back at index 0.
            Dim results() As Object = Me.Invoke("GetCertification", New Object() {certificationId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetCertification(ByVal certificationId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCertification", New Object() {certificationId}, callback, asyncState)
        End Function
        
        Public Function EndGetCertification(ByVal asyncResult As System.IAsyncResult) As String
            ' Only the IAsyncResult from BeginGetCertification belongs here. A result from another
            ' operation's Begin call does not belong to this operation.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetCertificationAsync(ByVal certificationId As Integer)
            Me.GetCertificationAsync(certificationId, Nothing)
        End Sub
        
        Public Overloads Sub GetCertificationAsync(ByVal certificationId As Integer, ByVal userState As Object)
            ' This operation's delegate field is separate from the other operations' fields, so
            ' each operation's completions reach only its own event.
            If (Me.GetCertificationOperationCompleted Is Nothing) Then
                Me.GetCertificationOperationCompleted = AddressOf Me.OnGetCertificationOperationCompleted
            End If
            Me.InvokeAsync("GetCertification", New Object() {certificationId}, Me.GetCertificationOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCertificationOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the fetched certification string is discarded along with any
            ' error.
            If (Not (Me.GetCertificationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCertificationCompleted(Me, New GetCertificationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a Date rather than a string. The serializer reads the response element as an
        ''' xsd:dateTime and produces a DateTime.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetCertificationMinFDTU", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetCertificationMinFDTU(ByVal certificationId As Integer) As Date
            Dim results() As Object = Me.Invoke("GetCertificationMinFDTU", New Object() {certificationId})
            ' results(0) arrives as a boxed DateTime, so CType only unboxes it to Date.
            Return CType(results(0),Date)
        End Function
        
        Public Function BeginGetCertificationMinFDTU(ByVal certificationId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCertificationMinFDTU", New Object() {certificationId}, callback, asyncState)
        End Function
        
        Public Function EndGetCertificationMinFDTU(ByVal asyncResult As System.IAsyncResult) As Date
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The same unboxing happens here for the asynchronous path, and it follows the same
            ' result-array layout as the blocking call.
            Return CType(results(0),Date)
        End Function
        
        Public Overloads Sub GetCertificationMinFDTUAsync(ByVal certificationId As Integer)
            Me.GetCertificationMinFDTUAsync(certificationId, Nothing)
        End Sub
        
        Public Overloads Sub GetCertificationMinFDTUAsync(ByVal certificationId As Integer, ByVal userState As Object)
            If (Me.GetCertificationMinFDTUOperationCompleted Is Nothing) Then
                Me.GetCertificationMinFDTUOperationCompleted = AddressOf Me.OnGetCertificationMinFDTUOperationCompleted
            End If
            ' Completion is reported through GetCertificationMinFDTUCompleted. The date result
            ' travels inside invokeArgs.Results until the typed event args expose it.
            Me.InvokeAsync("GetCertificationMinFDTU", New Object() {certificationId}, Me.GetCertificationMinFDTUOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCertificationMinFDTUOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCertificationMinFDTUCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCertificationMinFDTUCompleted(Me, New GetCertificationMinFDTUCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a string identifier plus a Date and returns a Date. A Date is a value type and
        ''' cannot be Nothing, so certStartDate is always written into the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetCertEffectiveDateForPsuedoCert", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetCertEffectiveDateForPsuedoCert(ByVal statewicid As String, ByVal certStartDate As Date) As Date
            ' Position 0 maps to statewicid and position 1 to certStartDate. Reversing them in the
            ' array would not match the declared parameter types.
            Dim results() As Object = Me.Invoke("GetCertEffectiveDateForPsuedoCert", New Object() {statewicid, certStartDate})
            Return CType(results(0),Date)
        End Function
        
        Public Function BeginGetCertEffectiveDateForPsuedoCert(ByVal statewicid As String, ByVal certStartDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCertEffectiveDateForPsuedoCert", New Object() {statewicid, certStartDate}, callback, asyncState)
        End Function
        
        Public Function EndGetCertEffectiveDateForPsuedoCert(ByVal asyncResult As System.IAsyncResult) As Date
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Date)
        End Function
        
        Public Overloads Sub GetCertEffectiveDateForPsuedoCertAsync(ByVal statewicid As String, ByVal certStartDate As Date)
            ' Forwards both arguments unchanged and adds Nothing as userState.
            Me.GetCertEffectiveDateForPsuedoCertAsync(statewicid, certStartDate, Nothing)
        End Sub
        
        Public Overloads Sub GetCertEffectiveDateForPsuedoCertAsync(ByVal statewicid As String, ByVal certStartDate As Date, ByVal userState As Object)
            If (Me.GetCertEffectiveDateForPsuedoCertOperationCompleted Is Nothing) Then
                Me.GetCertEffectiveDateForPsuedoCertOperationCompleted = AddressOf Me.OnGetCertEffectiveDateForPsuedoCertOperationCompleted
            End If
            ' The argument array here must keep the same order as in the blocking and Begin
            ' variants, since all three serialize against the one attributed signature.
            Me.InvokeAsync("GetCertEffectiveDateForPsuedoCert", New Object() {statewicid, certStartDate}, Me.GetCertEffectiveDateForPsuedoCertOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCertEffectiveDateForPsuedoCertOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCertEffectiveDateForPsuedoCertCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCertEffectiveDateForPsuedoCertCompleted(Me, New GetCertEffectiveDateForPsuedoCertCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' In wrapped style, each child element takes its parameter's name. Renaming StateWICId or
        ''' StartDate would therefore change the XML element names the service receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetCertificationByStartDate", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetCertificationByStartDate(ByVal StateWICId As String, ByVal StartDate As Date) As String
            ' For example, the array {StateWICId, StartDate} produces a
            ' GetCertificationByStartDate element containing a StateWICId child and a StartDate
            ' child, in that order.
            Dim results() As Object = Me.Invoke("GetCertificationByStartDate", New Object() {StateWICId, StartDate})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetCertificationByStartDate(ByVal StateWICId As String, ByVal StartDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCertificationByStartDate", New Object() {StateWICId, StartDate}, callback, asyncState)
        End Function
        
        Public Function EndGetCertificationByStartDate(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke returns the same object array shape as Invoke, so index 0 again holds the
            ' returned string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetCertificationByStartDateAsync(ByVal StateWICId As String, ByVal StartDate As Date)
            Me.GetCertificationByStartDateAsync(StateWICId, StartDate, Nothing)
        End Sub
        
        Public Overloads Sub GetCertificationByStartDateAsync(ByVal StateWICId As String, ByVal StartDate As Date, ByVal userState As Object)
            If (Me.GetCertificationByStartDateOperationCompleted Is Nothing) Then
                Me.GetCertificationByStartDateOperationCompleted = AddressOf Me.OnGetCertificationByStartDateOperationCompleted
            End If
            ' userState is passed straight through, so a caller can tag each lookup and match it
            ' in GetCertificationByStartDateCompleted.
            Me.InvokeAsync("GetCertificationByStartDate", New Object() {StateWICId, StartDate}, Me.GetCertificationByStartDateOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCertificationByStartDateOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCertificationByStartDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCertificationByStartDateCompleted(Me, New GetCertificationByStartDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends two string parameters, stateWicId and householdId, and returns a single string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetMemberAlerts", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetMemberAlerts(ByVal stateWicId As String, ByVal householdId As String) As String
            ' The identifiers are sent as plain strings. Any format checking happens, if at all,
            ' on the service side.
            Dim results() As Object = Me.Invoke("GetMemberAlerts", New Object() {stateWicId, householdId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetMemberAlerts(ByVal stateWicId As String, ByVal householdId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetMemberAlerts", New Object() {stateWicId, householdId}, callback, asyncState)
        End Function
        
        Public Function EndGetMemberAlerts(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetMemberAlertsAsync(ByVal stateWicId As String, ByVal householdId As String)
            Me.GetMemberAlertsAsync(stateWicId, householdId, Nothing)
        End Sub
        
        Public Overloads Sub GetMemberAlertsAsync(ByVal stateWicId As String, ByVal householdId As String, ByVal userState As Object)
            ' Same lazy delegate setup as the other operations, kept in the field reserved for
            ' member-alert calls.
            If (Me.GetMemberAlertsOperationCompleted Is Nothing) Then
                Me.GetMemberAlertsOperationCompleted = AddressOf Me.OnGetMemberAlertsOperationCompleted
            End If
            Me.InvokeAsync("GetMemberAlerts", New Object() {stateWicId, householdId}, Me.GetMemberAlertsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMemberAlertsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMemberAlertsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GetMemberAlertsCompleted with the typed args, and only when at least one
                ' handler is attached.
                RaiseEvent GetMemberAlertsCompleted(Me, New GetMemberAlertsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The simplest signature in this group: one string in, one string out.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetMember", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetMember(ByVal stateWicId As String) As String
            ' For a given stateWicId, the request holds one stateWicId element, and the blocking
            ' call waits for the full response before returning.
            Dim results() As Object = Me.Invoke("GetMember", New Object() {stateWicId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetMember(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetMember", New Object() {stateWicId}, callback, asyncState)
        End Function
        
        Public Function EndGetMember(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetMemberAsync(ByVal stateWicId As String)
            Me.GetMemberAsync(stateWicId, Nothing)
        End Sub
        
        ''' <summary>
        ''' This is the overload every shorter GetMemberAsync call funnels into, so setup changes
        ''' belong here.
        ''' </summary>
        Public Overloads Sub GetMemberAsync(ByVal stateWicId As String, ByVal userState As Object)
            If (Me.GetMemberOperationCompleted Is Nothing) Then
                Me.GetMemberOperationCompleted = AddressOf Me.OnGetMemberOperationCompleted
            End If
            Me.InvokeAsync("GetMember", New Object() {stateWicId}, Me.GetMemberOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMemberOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMemberCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMemberCompleted(Me, New GetMemberCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes three strings and a Date. DateOfBirth is always serialized, since a Date cannot be
        ''' Nothing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetRiskFactorReferences", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetRiskFactorReferences(ByVal wicStatusCode As String, ByVal riskFactorId As String, ByVal partialDescription As String, ByVal DateOfBirth As Date) As String
            ' The four values go out in the order wicStatusCode, riskFactorId, partialDescription,
            ' DateOfBirth, each under its parameter's element name.
            Dim results() As Object = Me.Invoke("GetRiskFactorReferences", New Object() {wicStatusCode, riskFactorId, partialDescription, DateOfBirth})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetRiskFactorReferences(ByVal wicStatusCode As String, ByVal riskFactorId As String, ByVal partialDescription As String, ByVal DateOfBirth As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetRiskFactorReferences", New Object() {wicStatusCode, riskFactorId, partialDescription, DateOfBirth}, callback, asyncState)
        End Function
        
        Public Function EndGetRiskFactorReferences(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetRiskFactorReferencesAsync(ByVal wicStatusCode As String, ByVal riskFactorId As String, ByVal partialDescription As String, ByVal DateOfBirth As Date)
            ' Adds Nothing as userState and delegates to the five-argument overload.
            Me.GetRiskFactorReferencesAsync(wicStatusCode, riskFactorId, partialDescription, DateOfBirth, Nothing)
        End Sub
        
        Public Overloads Sub GetRiskFactorReferencesAsync(ByVal wicStatusCode As String, ByVal riskFactorId As String, ByVal partialDescription As String, ByVal DateOfBirth As Date, ByVal userState As Object)
            If (Me.GetRiskFactorReferencesOperationCompleted Is Nothing) Then
                Me.GetRiskFactorReferencesOperationCompleted = AddressOf Me.OnGetRiskFactorReferencesOperationCompleted
            End If
            Me.InvokeAsync("GetRiskFactorReferences", New Object() {wicStatusCode, riskFactorId, partialDescription, DateOfBirth}, Me.GetRiskFactorReferencesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetRiskFactorReferencesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetRiskFactorReferencesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed event args carry the raw Results array, so the returned string is read
                ' from there rather than from a method return.
                RaiseEvent GetRiskFactorReferencesCompleted(Me, New GetRiskFactorReferencesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends ten values in one request: strings, two Booleans, four Dates and an Integer
        ''' priority. The result is a single string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/CertifyFromVoc", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function CertifyFromVoc(ByVal stateWicId As String, ByVal wicStatusCode As String, ByVal certificationEndDate As Date, ByVal bfAmount As String, ByVal newPregnancy As Boolean, ByVal expectedDeliveryDate As Date, ByVal lmpStartDate As Date, ByVal actualDeliveryDate As Date, ByVal priority As Integer, ByVal OnWICPregnancy As Boolean) As String
            ' Every array holding these ten values must keep the same order. Swapping
            ' expectedDeliveryDate and lmpStartDate still compiles, because both are Date, but
            ' each date would then be sent under the other's element name.
            Dim results() As Object = Me.Invoke("CertifyFromVoc", New Object() {stateWicId, wicStatusCode, certificationEndDate, bfAmount, newPregnancy, expectedDeliveryDate, lmpStartDate, actualDeliveryDate, priority, OnWICPregnancy})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginCertifyFromVoc(ByVal stateWicId As String, ByVal wicStatusCode As String, ByVal certificationEndDate As Date, ByVal bfAmount As String, ByVal newPregnancy As Boolean, ByVal expectedDeliveryDate As Date, ByVal lmpStartDate As Date, ByVal actualDeliveryDate As Date, ByVal priority As Integer, ByVal OnWICPregnancy As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin variant repeats the ten-value array in the same order, with callback and
            ' asyncState passed separately, outside the SOAP body.
            Return Me.BeginInvoke("CertifyFromVoc", New Object() {stateWicId, wicStatusCode, certificationEndDate, bfAmount, newPregnancy, expectedDeliveryDate, lmpStartDate, actualDeliveryDate, priority, OnWICPregnancy}, callback, asyncState)
        End Function
        
        Public Function EndCertifyFromVoc(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub CertifyFromVocAsync(ByVal stateWicId As String, ByVal wicStatusCode As String, ByVal certificationEndDate As Date, ByVal bfAmount As String, ByVal newPregnancy As Boolean, ByVal expectedDeliveryDate As Date, ByVal lmpStartDate As Date, ByVal actualDeliveryDate As Date, ByVal priority As Integer, ByVal OnWICPregnancy As Boolean)
            ' Forwards all ten arguments with Nothing as userState.
            Me.CertifyFromVocAsync(stateWicId, wicStatusCode, certificationEndDate, bfAmount, newPregnancy, expectedDeliveryDate, lmpStartDate, actualDeliveryDate, priority, OnWICPregnancy, Nothing)
        End Sub
        
        Public Overloads Sub CertifyFromVocAsync(ByVal stateWicId As String, ByVal wicStatusCode As String, ByVal certificationEndDate As Date, ByVal bfAmount As String, ByVal newPregnancy As Boolean, ByVal expectedDeliveryDate As Date, ByVal lmpStartDate As Date, ByVal actualDeliveryDate As Date, ByVal priority As Integer, ByVal OnWICPregnancy As Boolean, ByVal userState As Object)
            If (Me.CertifyFromVocOperationCompleted Is Nothing) Then
                Me.CertifyFromVocOperationCompleted = AddressOf Me.OnCertifyFromVocOperationCompleted
            End If
            ' The array matches the blocking CertifyFromVoc order position for position, since
            ' InvokeAsync serializes it against that method's signature.
            Me.InvokeAsync("CertifyFromVoc", New Object() {stateWicId, wicStatusCode, certificationEndDate, bfAmount, newPregnancy, expectedDeliveryDate, lmpStartDate, actualDeliveryDate, priority, OnWICPregnancy}, Me.CertifyFromVocOperationCompleted, userState)
        End Sub
        
        Private Sub OnCertifyFromVocOperationCompleted(ByVal arg As Object)
            If (Not (Me.CertifyFromVocCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' With no subscriber, the returned string and any error from this call are
                ' dropped.
                RaiseEvent CertifyFromVocCompleted(Me, New CertifyFromVocCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends stateWicId and noteTypes as two strings and returns a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetHealthNotes", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetHealthNotes(ByVal stateWicId As String, ByVal noteTypes As String) As String
            ' noteTypes is sent as one string element. How the service reads its contents is not
            ' determined here.
            Dim results() As Object = Me.Invoke("GetHealthNotes", New Object() {stateWicId, noteTypes})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetHealthNotes(ByVal stateWicId As String, ByVal noteTypes As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin variant builds the same two-element array and leaves the result to
            ' EndGetHealthNotes.
            Return Me.BeginInvoke("GetHealthNotes", New Object() {stateWicId, noteTypes}, callback, asyncState)
        End Function
        
        Public Function EndGetHealthNotes(ByVal asyncResult As System.IAsyncResult) As String
            ' Any fault from the health-notes call is rethrown by EndInvoke here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetHealthNotesAsync(ByVal stateWicId As String, ByVal noteTypes As String)
            ' Adds Nothing as userState and forwards to the overload that also takes userState.
            Me.GetHealthNotesAsync(stateWicId, noteTypes, Nothing)
        End Sub
        
    End Class
    
End Namespace
