' Client-side SOAP proxy members that call participant and certification operations on a remote
' web service. Each operation comes in up to three shapes: a blocking call, a Begin/End pair, and
' an event-based pair of Async overloads with a private completion handler. Every shape hands the
' operation name and an Object array of arguments, in the order the service expects, to the base
' class Invoke, BeginInvoke/EndInvoke or InvokeAsync. The Async shapes cache one completion
' callback per operation in a field, creating it on first use and reusing it afterwards; their
' handlers convert the base InvokeCompletedEventArgs into typed event arguments. A Begin call must
' be matched by its End call to get the result or any fault.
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
        ''' Starts the CreditGroupClass call without blocking and returns the IAsyncResult that must
        ''' later go to EndCreditGroupClass. The base class looks up a proxy method named
        ''' CreditGroupClass to find its SOAP metadata, so this string and that method name must
        ''' stay in step.
        ''' </summary>
        Public Function BeginCreditGroupClass(ByVal onsiteListItems As String, ByVal selectedTopics() As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CreditGroupClass", New Object() {onsiteListItems, selectedTopics}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Collects the CreditGroupClass result. Besides the return value, the service sends back a
        ''' new value for onsiteListItems, which is why this parameter is ByRef here even though
        ''' Begin sent it by value.
        ''' </summary>
        Public Function EndCreditGroupClass(ByVal asyncResult As System.IAsyncResult, ByRef onsiteListItems As String) As String
            ' EndInvoke blocks until the call finishes and rethrows any fault or transport error
            ' raised during it. It returns the return value first, followed by ref/out values in
            ' declaration order.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Index 1 holds the updated onsiteListItems, because selectedTopics is input only and
            ' adds no output slot. For a reply with return value "ok" and list "A;B", results is
            ' {"ok","A;B"}, and "A;B" is written back to the caller.
            onsiteListItems = CType(results(1),String)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as the user state. Overlapping calls made this
        ''' way cannot be told apart in the completed event or cancelled individually through
        ''' CancelAsync.
        ''' </summary>
        Public Overloads Sub CreditGroupClassAsync(ByVal onsiteListItems As String, ByVal selectedTopics() As Integer)
            Me.CreditGroupClassAsync(onsiteListItems, selectedTopics, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based entry point; the result arrives through the CreditGroupClassCompleted event
        ''' instead of a return value. userState is handed back unchanged in the event arguments and
        ''' is the key CancelAsync uses.
        ''' </summary>
        Public Overloads Sub CreditGroupClassAsync(ByVal onsiteListItems As String, ByVal selectedTopics() As Integer, ByVal userState As Object)
            ' The callback delegate is created only once, then cached and reused by every later
            ' call on this proxy instance.
            If (Me.CreditGroupClassOperationCompleted Is Nothing) Then
                Me.CreditGroupClassOperationCompleted = AddressOf Me.OnCreditGroupClassOperationCompleted
            End If
            ' InvokeAsync returns at once. Under the event-based async pattern, the cached
            ' callback is posted back to the synchronization context that was current when this
            ' line ran, so on a UI thread the handler runs on that thread.
            Me.InvokeAsync("CreditGroupClass", New Object() {onsiteListItems, selectedTopics}, Me.CreditGroupClassOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when a CreditGroupClass call made through InvokeAsync finishes. arg is always the
        ''' base class's InvokeCompletedEventArgs.
        ''' </summary>
        Private Sub OnCreditGroupClassOperationCompleted(ByVal arg As Object)
            ' Checks the compiler-generated backing field for the event so that no arguments
            ' object is built when nothing is subscribed. RaiseEvent on its own would do nothing
            ' in that case.
            If (Not (Me.CreditGroupClassCompletedEvent) Is Nothing) Then
                ' The cast succeeds because InvokeAsync always passes InvokeCompletedEventArgs to
                ' its callback. Results is a full copy of the reply array, so Results(1) holds the
                ' returned onsiteListItems just as in EndCreditGroupClass.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreditGroupClassCompleted(Me, New CreditGroupClassCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Document/literal wrapped binding: the arguments are serialized as child elements of a
        ''' wrapper element named after the operation, in the request namespace, and the first value
        ''' becomes the SOAPAction header. The compression attribute is applied to the blocking
        ''' method, where the base class reads this method's metadata.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/ClearOnSiteList", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function ClearOnSiteList(ByVal agencyId As String, ByVal clinicId As String) As String
            ' Blocking call that sends agencyId and clinicId in this order. A reordered array
            ' would put each value into the other's element on the wire.
            Dim results() As Object = Me.Invoke("ClearOnSiteList", New Object() {agencyId, clinicId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous start of ClearOnSiteList. It takes the same arguments as the blocking call
        ''' and relies on that method's attributes for how the request is serialized.
        ''' </summary>
        Public Function BeginClearOnSiteList(ByVal agencyId As String, ByVal clinicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ClearOnSiteList", New Object() {agencyId, clinicId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Ends a ClearOnSiteList call. Only the return value comes back, at index 0, and any
        ''' server fault is thrown from here instead of from the Begin call.
        ''' </summary>
        Public Function EndClearOnSiteList(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing user state, so completions from overlapping calls arrive without
        ''' anything to tell them apart.
        ''' </summary>
        Public Overloads Sub ClearOnSiteListAsync(ByVal agencyId As String, ByVal clinicId As String)
            Me.ClearOnSiteListAsync(agencyId, clinicId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy callback caching as the other Async overloads.
        ''' ClearOnSiteListOperationCompleted is filled the first time this runs and reused after
        ''' that.
        ''' </summary>
        Public Overloads Sub ClearOnSiteListAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal userState As Object)
            If (Me.ClearOnSiteListOperationCompleted Is Nothing) Then
                Me.ClearOnSiteListOperationCompleted = AddressOf Me.OnClearOnSiteListOperationCompleted
            End If
            ' The completion is delivered to OnClearOnSiteListOperationCompleted, which raises
            ' ClearOnSiteListCompleted only if someone has subscribed.
            Me.InvokeAsync("ClearOnSiteList", New Object() {agencyId, clinicId}, Me.ClearOnSiteListOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the raw results, the error, the cancellation flag and the user state into
        ''' ClearOnSiteListCompletedEventArgs for subscribers.
        ''' </summary>
        Private Sub OnClearOnSiteListOperationCompleted(ByVal arg As Object)
            If (Not (Me.ClearOnSiteListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ClearOnSiteListCompleted(Me, New ClearOnSiteListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Applies the same wrapped literal binding and compression attribute as the other
        ''' operations. Here the operation has no return value, so the reply carries no result
        ''' element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/XferParticipant", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Sub XferParticipant(ByVal stateWicId As String, ByVal toAgencyId As String, ByVal toClinicId As String)
            ' The result of Invoke is discarded because the operation returns nothing. A server
            ' fault still surfaces as an exception from this call.
            Me.Invoke("XferParticipant", New Object() {stateWicId, toAgencyId, toClinicId})
        End Sub
        
        Public Function BeginXferParticipant(ByVal stateWicId As String, ByVal toAgencyId As String, ByVal toClinicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("XferParticipant", New Object() {stateWicId, toAgencyId, toClinicId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must still be called to finish the call and release its resources. It is also the only
        ''' place a server fault from BeginXferParticipant is rethrown.
        ''' </summary>
        Public Sub EndXferParticipant(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub XferParticipantAsync(ByVal stateWicId As String, ByVal toAgencyId As String, ByVal toClinicId As String)
            Me.XferParticipantAsync(stateWicId, toAgencyId, toClinicId, Nothing)
        End Sub
        
        ''' <summary>
        ''' The arguments are stateWicId, then the destination agency and clinic, passed in that
        ''' order to InvokeAsync.
        ''' </summary>
        Public Overloads Sub XferParticipantAsync(ByVal stateWicId As String, ByVal toAgencyId As String, ByVal toClinicId As String, ByVal userState As Object)
            If (Me.XferParticipantOperationCompleted Is Nothing) Then
                Me.XferParticipantOperationCompleted = AddressOf Me.OnXferParticipantOperationCompleted
            End If
            Me.InvokeAsync("XferParticipant", New Object() {stateWicId, toAgencyId, toClinicId}, Me.XferParticipantOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the event-based transfer call. Unlike the other handlers, it has
        ''' no result to wrap.
        ''' </summary>
        Private Sub OnXferParticipantOperationCompleted(ByVal arg As Object)
            If (Not (Me.XferParticipantCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Uses the plain AsyncCompletedEventArgs because the operation returns nothing.
                ' Subscribers should check Error and Cancelled to learn whether the transfer went
                ' through.
                RaiseEvent XferParticipantCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking retrieval of the risk factors for one certification, keyed by an Integer
        ''' identifier instead of a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetCertificationRiskFactors", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetCertificationRiskFactors(ByVal certificationId As Integer) As String
            ' certificationId is boxed into the argument array and serialized as an integer
            ' element. The reply's single value comes back at index 0.
            Dim results() As Object = Me.Invoke("GetCertificationRiskFactors", New Object() {certificationId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetCertificationRiskFactors(ByVal certificationId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCertificationRiskFactors", New Object() {certificationId}, callback, asyncState)
        End Function
        
        Public Function EndGetCertificationRiskFactors(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetCertificationRiskFactorsAsync(ByVal certificationId As Integer)
            Me.GetCertificationRiskFactorsAsync(certificationId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Follows the lazy callback pattern. GetCertificationRiskFactorsCompleted fires once per
        ''' call, carrying the userState given here.
        ''' </summary>
        Public Overloads Sub GetCertificationRiskFactorsAsync(ByVal certificationId As Integer, ByVal userState As Object)
            If (Me.GetCertificationRiskFactorsOperationCompleted Is Nothing) Then
                Me.GetCertificationRiskFactorsOperationCompleted = AddressOf Me.OnGetCertificationRiskFactorsOperationCompleted
            End If
            Me.InvokeAsync("GetCertificationRiskFactors", New Object() {certificationId}, Me.GetCertificationRiskFactorsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the base completion arguments into
        ''' GetCertificationRiskFactorsCompletedEventArgs. The handler only runs for calls started
        ''' through InvokeAsync, not through Begin/End.
        ''' </summary>
        Private Sub OnGetCertificationRiskFactorsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCertificationRiskFactorsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCertificationRiskFactorsCompleted(Me, New GetCertificationRiskFactorsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same binding as the other lookups. The certification is returned as a single String
        ''' value, so any structure inside it is left for the caller to parse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetCertification", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetCertification(ByVal certificationId As Integer) As String
            Dim results() As Object = Me.Invoke("GetCertification", New Object() {certificationId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetCertification(ByVal certificationId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCertification", New Object() {certificationId}, callback, asyncState)
        End Function
        
        Public Function EndGetCertification(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetCertificationAsync(ByVal certificationId As Integer)
            Me.GetCertificationAsync(certificationId, Nothing)
        End Sub
        
        Public Overloads Sub GetCertificationAsync(ByVal certificationId As Integer, ByVal userState As Object)
            If (Me.GetCertificationOperationCompleted Is Nothing) Then
                Me.GetCertificationOperationCompleted = AddressOf Me.OnGetCertificationOperationCompleted
            End If
            Me.InvokeAsync("GetCertification", New Object() {certificationId}, Me.GetCertificationOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCertificationOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCertificationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCertificationCompleted(Me, New GetCertificationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike its neighbours, this operation returns a Date, so the reply element is
        ''' deserialized as a date-time value before it reaches this method.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetCertificationMinFDTU", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetCertificationMinFDTU(ByVal certificationId As Integer) As Date
            Dim results() As Object = Me.Invoke("GetCertificationMinFDTU", New Object() {certificationId})
            ' CType unboxes the deserialized Date from the Object slot. With Option Strict Off a
            ' differently typed value would be converted at run time instead of being caught at
            ' compile time.
            Return CType(results(0),Date)
        End Function
        
        Public Function BeginGetCertificationMinFDTU(ByVal certificationId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCertificationMinFDTU", New Object() {certificationId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Like the blocking call, this unboxes a Date from index 0 after EndInvoke has rethrown
        ''' any fault.
        ''' </summary>
        Public Function EndGetCertificationMinFDTU(ByVal asyncResult As System.IAsyncResult) As Date
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Date)
        End Function
        
        Public Overloads Sub GetCertificationMinFDTUAsync(ByVal certificationId As Integer)
            Me.GetCertificationMinFDTUAsync(certificationId, Nothing)
        End Sub
        
        Public Overloads Sub GetCertificationMinFDTUAsync(ByVal certificationId As Integer, ByVal userState As Object)
            If (Me.GetCertificationMinFDTUOperationCompleted Is Nothing) Then
                Me.GetCertificationMinFDTUOperationCompleted = AddressOf Me.OnGetCertificationMinFDTUOperationCompleted
            End If
            Me.InvokeAsync("GetCertificationMinFDTU", New Object() {certificationId}, Me.GetCertificationMinFDTUOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCertificationMinFDTUOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCertificationMinFDTUCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCertificationMinFDTUCompleted(Me, New GetCertificationMinFDTUCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a string participant id and a start date and returns a Date. The operation name,
        ''' spelling included, must stay exactly as shown in the action URI, the Invoke strings and
        ''' the method name, because the base class matches them by name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetCertEffectiveDateForPsuedoCert", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetCertEffectiveDateForPsuedoCert(ByVal statewicid As String, ByVal certStartDate As Date) As Date
            ' The Date argument is serialized by the XML serializer as an xs:dateTime value, with
            ' statewicid sent first and certStartDate second.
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
            Me.GetCertEffectiveDateForPsuedoCertAsync(statewicid, certStartDate, Nothing)
        End Sub
        
        Public Overloads Sub GetCertEffectiveDateForPsuedoCertAsync(ByVal statewicid As String, ByVal certStartDate As Date, ByVal userState As Object)
            If (Me.GetCertEffectiveDateForPsuedoCertOperationCompleted Is Nothing) Then
                Me.GetCertEffectiveDateForPsuedoCertOperationCompleted = AddressOf Me.OnGetCertEffectiveDateForPsuedoCertOperationCompleted
            End If
            Me.InvokeAsync("GetCertEffectiveDateForPsuedoCert", New Object() {statewicid, certStartDate}, Me.GetCertEffectiveDateForPsuedoCertOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCertEffectiveDateForPsuedoCertOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCertEffectiveDateForPsuedoCertCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCertEffectiveDateForPsuedoCertCompleted(Me, New GetCertEffectiveDateForPsuedoCertCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Looks up a certification by participant and start date. The parameter names are
        ''' capitalized differently from the other methods, and since wrapped literal binding names
        ''' elements after parameters, renaming them would change the request elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetCertificationByStartDate", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetCertificationByStartDate(ByVal StateWICId As String, ByVal StartDate As Date) As String
            Dim results() As Object = Me.Invoke("GetCertificationByStartDate", New Object() {StateWICId, StartDate})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetCertificationByStartDate(ByVal StateWICId As String, ByVal StartDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCertificationByStartDate", New Object() {StateWICId, StartDate}, callback, asyncState)
        End Function
        
        Public Function EndGetCertificationByStartDate(ByVal asyncResult As System.IAsyncResult) As String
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
            Me.InvokeAsync("GetCertificationByStartDate", New Object() {StateWICId, StartDate}, Me.GetCertificationByStartDateOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCertificationByStartDateOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCertificationByStartDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCertificationByStartDateCompleted(Me, New GetCertificationByStartDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes both a participant id and a household id and returns alerts as a single String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetMemberAlerts", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetMemberAlerts(ByVal stateWicId As String, ByVal householdId As String) As String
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
            If (Me.GetMemberAlertsOperationCompleted Is Nothing) Then
                Me.GetMemberAlertsOperationCompleted = AddressOf Me.OnGetMemberAlertsOperationCompleted
            End If
            Me.InvokeAsync("GetMemberAlerts", New Object() {stateWicId, householdId}, Me.GetMemberAlertsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMemberAlertsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMemberAlertsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMemberAlertsCompleted(Me, New GetMemberAlertsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes only the participant id and returns the member record as a String, using the same
        ''' blocking, Begin/End and event shapes as the other operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetMember", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetMember(ByVal stateWicId As String) As String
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
        ''' Sends four values: a status code, a risk factor id, a partial description and a date of
        ''' birth. All of them are serialized even when a string is Nothing or the date is left at
        ''' its default value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetRiskFactorReferences", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetRiskFactorReferences(ByVal wicStatusCode As String, ByVal riskFactorId As String, ByVal partialDescription As String, ByVal DateOfBirth As Date) As String
            ' The array order must match the parameter order, because each position is paired with
            ' the parameter of the same index when building the wrapped request.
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
        
        ''' <summary>
        ''' Forwards all four search values with a Nothing user state to the five-argument overload.
        ''' </summary>
        Public Overloads Sub GetRiskFactorReferencesAsync(ByVal wicStatusCode As String, ByVal riskFactorId As String, ByVal partialDescription As String, ByVal DateOfBirth As Date)
            Me.GetRiskFactorReferencesAsync(wicStatusCode, riskFactorId, partialDescription, DateOfBirth, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches GetRiskFactorReferencesOperationCompleted on first use and passes it as the
        ''' InvokeAsync callback, so completion is handled by whatever method it refers to.
        ''' </summary>
        Public Overloads Sub GetRiskFactorReferencesAsync(ByVal wicStatusCode As String, ByVal riskFactorId As String, ByVal partialDescription As String, ByVal DateOfBirth As Date, ByVal userState As Object)
            If (Me.GetRiskFactorReferencesOperationCompleted Is Nothing) Then
                Me.GetRiskFactorReferencesOperationCompleted = AddressOf Me.OnGetRiskFactorReferencesOperationCompleted
            End If
            ' Starts the search without blocking. The arguments go into the array in the same
            ' order as in the blocking and Begin forms.
            Me.InvokeAsync("GetRiskFactorReferences", New Object() {wicStatusCode, riskFactorId, partialDescription, DateOfBirth}, Me.GetRiskFactorReferencesOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
