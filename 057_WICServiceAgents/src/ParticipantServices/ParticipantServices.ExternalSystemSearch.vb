' Calls a remote participant SOAP service for certification checks, external duplicate searches,
' participant lookups, inserts, updates and saving duplicate data, and returns each reply to the
' caller as a String. Each operation comes in up to four forms, and all of them send the same
' named request through the inherited SoapHttpClientProtocol: a blocking call through Invoke, a
' Begin/End pair through BeginInvoke and EndInvoke, and one or two Async overloads through
' InvokeAsync. The Async path stores a per-operation completion delegate in an instance member the
' first time it is used. When the call finishes, the matching private handler repackages the
' framework's InvokeCompletedEventArgs into the operation's own completed-event arguments and
' raises its event. Every blocking and End method reads the reply as the first element of the
' returned object array.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports Wic.CaseloadMgmt

Namespace ParticipantServices
    
    Partial Public Class ParticipantServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Overloads Sub HouseholdHasAnActiveCertificationAsync(ByVal HouseholdId As String, ByVal userState As Object)
            ' The delegate is built only on the first async call and then reused, so later calls
            ' do not allocate a new one. It must be assigned before InvokeAsync runs; otherwise
            ' Nothing would be passed as the callback and the handler below would never run.
            If (Me.HouseholdHasAnActiveCertificationOperationCompleted Is Nothing) Then
                Me.HouseholdHasAnActiveCertificationOperationCompleted = AddressOf Me.OnHouseholdHasAnActiveCertificationOperationCompleted
            End If
            ' The base class resolves the operation's SOAP action, namespaces and extension
            ' attributes from this name string, so it must match the proxy method that carries
            ' those attributes. Arguments are sent by position, here only HouseholdId. userState
            ' comes back unchanged as UserState in the completed event, and it is also the key
            ' that CancelAsync takes.
            Me.InvokeAsync("HouseholdHasAnActiveCertification", New Object() {HouseholdId}, Me.HouseholdHasAnActiveCertificationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' InvokeAsync calls this once the request ends, whether it succeeded, failed or was
        ''' cancelled, and passes its outcome boxed as Object.
        ''' </summary>
        Private Sub OnHouseholdHasAnActiveCertificationOperationCompleted(ByVal arg As Object)
            ' Visual Basic keeps the HouseholdHasAnActiveCertificationCompleted handlers in this
            ' backing field. Testing it first means no argument object is built when nobody has
            ' subscribed; RaiseEvent by itself would also do nothing in that case.
            If (Not (Me.HouseholdHasAnActiveCertificationCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands this callback an InvokeCompletedEventArgs, which carries
                ' Results, Error, Cancelled and UserState for the finished call.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The sender is this proxy instance. When the call failed or was cancelled, that
                ' outcome arrives in Error or Cancelled rather than as a usable entry in Results.
                RaiseEvent HouseholdHasAnActiveCertificationCompleted(Me, New HouseholdHasAnActiveCertificationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/IsMotherOfInfantReceivingMoreThanMa" & _
            "ximumAmountOfFormula", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function IsMotherOfInfantReceivingMoreThanMaximumAmountOfFormula(ByVal StateWicId As String, ByVal CertificationID As Integer) As <System.Xml.Serialization.XmlElementAttribute("IsMotherOfInfantReceivingMoreThanMaximumAmountOfFormulaResult")> String
            ' Blocks until the service replies. Invoke writes StateWicId and CertificationID as
            ' child elements of a wrapper element named after the operation in the request
            ' namespace, using literal encoding. A fault returned by the service is thrown here as
            ' a SoapException.
            Dim results() As Object = Me.Invoke("IsMotherOfInfantReceivingMoreThanMaximumAmountOfFormula", New Object() {StateWicId, CertificationID})
            ' results(0) is the single return element named by the XmlElement attribute on the
            ' return type. CType passes a Nothing element through as Nothing instead of throwing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginIsMotherOfInfantReceivingMoreThanMaximumAmountOfFormula(ByVal StateWicId As String, ByVal CertificationID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking. callback runs when the reply arrives, and
            ' asyncState is exposed on the returned IAsyncResult. The array must keep the blocking
            ' method's parameter order: StateWicId first, then CertificationID boxed as an Object.
            Return Me.BeginInvoke("IsMotherOfInfantReceivingMoreThanMaximumAmountOfFormula", New Object() {StateWicId, CertificationID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndIsMotherOfInfantReceivingMoreThanMaximumAmountOfFormula(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the reply is still pending and rethrows any fault or transport
            ' error from the call. Errors from an asynchronous call therefore surface here, not in
            ' the Begin method.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The reply is unpacked exactly as in the blocking form.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IsMotherOfInfantReceivingMoreThanMaximumAmountOfFormulaAsync(ByVal StateWicId As String, ByVal CertificationID As Integer)
            ' Forwards with Nothing as userState, so the completed event for calls made through
            ' this overload reports a UserState of Nothing.
            Me.IsMotherOfInfantReceivingMoreThanMaximumAmountOfFormulaAsync(StateWicId, CertificationID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IsMotherOfInfantReceivingMoreThanMaximumAmountOfFormulaAsync(ByVal StateWicId As String, ByVal CertificationID As Integer, ByVal userState As Object)
            ' Both Async overloads end up here, so this delegate is created once per proxy
            ' instance and shared by every later call.
            If (Me.IsMotherOfInfantReceivingMoreThanMaximumAmountOfFormulaOperationCompleted Is Nothing) Then
                Me.IsMotherOfInfantReceivingMoreThanMaximumAmountOfFormulaOperationCompleted = AddressOf Me.OnIsMotherOfInfantReceivingMoreThanMaximumAmountOfFormulaOperationCompleted
            End If
            ' InvokeAsync returns at once. The String reply is delivered only through the
            ' completed event, never as a return value from this method.
            Me.InvokeAsync("IsMotherOfInfantReceivingMoreThanMaximumAmountOfFormula", New Object() {StateWicId, CertificationID}, Me.IsMotherOfInfantReceivingMoreThanMaximumAmountOfFormulaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the finished IsMotherOfInfantReceivingMoreThanMaximumAmountOfFormula call from
        ''' InvokeAsync.
        ''' </summary>
        Private Sub OnIsMotherOfInfantReceivingMoreThanMaximumAmountOfFormulaOperationCompleted(ByVal arg As Object)
            ' If no handler is attached, the event-argument object is never built.
            If (Not (Me.IsMotherOfInfantReceivingMoreThanMaximumAmountOfFormulaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers get the service's raw String through the typed arguments; nothing in
                ' this handler interprets or validates it.
                RaiseEvent IsMotherOfInfantReceivingMoreThanMaximumAmountOfFormulaCompleted(Me, New IsMotherOfInfantReceivingMoreThanMaximumAmountOfFormulaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SearchForDuplicatesInExternalSystem" & _
            "", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function SearchForDuplicatesInExternalSystem(ByVal FirstName As String, ByVal LastName As String, ByVal DOB As Date) As <System.Xml.Serialization.XmlElementAttribute("SearchForDuplicatesInExternalSystemResult")> String
            ' FirstName is sent before LastName here, while the insert and update operations below
            ' send LastName first; each array follows its own method's parameter list. DOB is a
            ' Date, so the serializer writes it as an XML dateTime value, whereas later operations
            ' send DOB as free text.
            Dim results() As Object = Me.Invoke("SearchForDuplicatesInExternalSystem", New Object() {FirstName, LastName, DOB})
            ' The duplicate-search reply is returned as the raw String produced by the service.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSearchForDuplicatesInExternalSystem(ByVal FirstName As String, ByVal LastName As String, ByVal DOB As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Builds the same three-element array as the blocking form, with DOB still typed as
            ' Date, so both paths send an identical request.
            Return Me.BeginInvoke("SearchForDuplicatesInExternalSystem", New Object() {FirstName, LastName, DOB}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSearchForDuplicatesInExternalSystem(ByVal asyncResult As System.IAsyncResult) As String
            ' Call this once with the IAsyncResult from BeginSearchForDuplicatesInExternalSystem;
            ' it blocks until the reply has arrived.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SearchForDuplicatesInExternalSystemAsync(ByVal FirstName As String, ByVal LastName As String, ByVal DOB As Date)
            ' Convenience overload that leaves userState as Nothing.
            Me.SearchForDuplicatesInExternalSystemAsync(FirstName, LastName, DOB, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SearchForDuplicatesInExternalSystemAsync(ByVal FirstName As String, ByVal LastName As String, ByVal DOB As Date, ByVal userState As Object)
            ' Same lazy setup as the other operations: the handler delegate is created on the
            ' first call only.
            If (Me.SearchForDuplicatesInExternalSystemOperationCompleted Is Nothing) Then
                Me.SearchForDuplicatesInExternalSystemOperationCompleted = AddressOf Me.OnSearchForDuplicatesInExternalSystemOperationCompleted
            End If
            ' The three values are boxed in the same order as in the blocking method, FirstName,
            ' LastName, DOB, so the same request elements are produced.
            Me.InvokeAsync("SearchForDuplicatesInExternalSystem", New Object() {FirstName, LastName, DOB}, Me.SearchForDuplicatesInExternalSystemOperationCompleted, userState)
        End Sub
        
        Private Sub OnSearchForDuplicatesInExternalSystemOperationCompleted(ByVal arg As Object)
            ' The SearchForDuplicatesInExternalSystemCompleted backing field is Nothing until a
            ' handler is added, and in that case this handler does no work.
            If (Not (Me.SearchForDuplicatesInExternalSystemCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the framework's outcome through unchanged, so a failed search reaches
                ' subscribers through Error rather than as an exception.
                RaiseEvent SearchForDuplicatesInExternalSystemCompleted(Me, New SearchForDuplicatesInExternalSystemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetMoreParticipantInfo", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetMoreParticipantInfo(ByVal ExternalId As String) As <System.Xml.Serialization.XmlElementAttribute("GetMoreParticipantInfoResult")> String
            ' GetMoreParticipantInfo, DetermineSDUP and DetermineAutomaticUpdates share one shape:
            ' a single ExternalId string goes in and a String comes out, and only the operation
            ' name sent differs.
            Dim results() As Object = Me.Invoke("GetMoreParticipantInfo", New Object() {ExternalId})
            ' The first reply element, cast to String, is the whole result.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMoreParticipantInfo(ByVal ExternalId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' A one-element array that holds only ExternalId.
            Return Me.BeginInvoke("GetMoreParticipantInfo", New Object() {ExternalId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMoreParticipantInfo(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any error from the call started by BeginGetMoreParticipantInfo before any
            ' result is read.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMoreParticipantInfoAsync(ByVal ExternalId As String)
            ' Forwards with no userState, so UserState is Nothing in the resulting event.
            Me.GetMoreParticipantInfoAsync(ExternalId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMoreParticipantInfoAsync(ByVal ExternalId As String, ByVal userState As Object)
            ' The delegate is created only on the first call.
            If (Me.GetMoreParticipantInfoOperationCompleted Is Nothing) Then
                Me.GetMoreParticipantInfoOperationCompleted = AddressOf Me.OnGetMoreParticipantInfoOperationCompleted
            End If
            ' The name string selects the remote operation; ExternalId is its only argument.
            Me.InvokeAsync("GetMoreParticipantInfo", New Object() {ExternalId}, Me.GetMoreParticipantInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMoreParticipantInfoOperationCompleted(ByVal arg As Object)
            ' With no GetMoreParticipantInfoCompleted subscribers, the result is dropped without
            ' being wrapped.
            If (Not (Me.GetMoreParticipantInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the outcome in the operation's own event-argument type before raising the
                ' event.
                RaiseEvent GetMoreParticipantInfoCompleted(Me, New GetMoreParticipantInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DetermineSDUP", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function DetermineSDUP(ByVal ExternalId As String) As <System.Xml.Serialization.XmlElementAttribute("DetermineSDUPResult")> String
            ' Only the operation name distinguishes this request from GetMoreParticipantInfo, so a
            ' wrong string here would reach a different service method with the same ExternalId
            ' argument.
            Dim results() As Object = Me.Invoke("DetermineSDUP", New Object() {ExternalId})
            ' Returns the DetermineSDUP result as text without any parsing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDetermineSDUP(ByVal ExternalId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same single-argument array as the blocking form.
            Return Me.BeginInvoke("DetermineSDUP", New Object() {ExternalId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDetermineSDUP(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the BeginDetermineSDUP call and surfaces any fault it raised.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DetermineSDUPAsync(ByVal ExternalId As String)
            ' Leaves userState as Nothing.
            Me.DetermineSDUPAsync(ExternalId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DetermineSDUPAsync(ByVal ExternalId As String, ByVal userState As Object)
            ' Sets up the DetermineSDUP completion delegate once per proxy instance.
            If (Me.DetermineSDUPOperationCompleted Is Nothing) Then
                Me.DetermineSDUPOperationCompleted = AddressOf Me.OnDetermineSDUPOperationCompleted
            End If
            ' Runs the request in the background; the answer arrives through
            ' DetermineSDUPCompleted.
            Me.InvokeAsync("DetermineSDUP", New Object() {ExternalId}, Me.DetermineSDUPOperationCompleted, userState)
        End Sub
        
        Private Sub OnDetermineSDUPOperationCompleted(ByVal arg As Object)
            ' No DetermineSDUPCompleted subscribers means nothing is raised and no argument object
            ' is created.
            If (Not (Me.DetermineSDUPCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DetermineSDUPCompleted(Me, New DetermineSDUPCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DetermineAutomaticUpdates", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function DetermineAutomaticUpdates(ByVal ExternalId As String) As <System.Xml.Serialization.XmlElementAttribute("DetermineAutomaticUpdatesResult")> String
            ' Same request shape as DetermineSDUP, but sent under the DetermineAutomaticUpdates
            ' operation name.
            Dim results() As Object = Me.Invoke("DetermineAutomaticUpdates", New Object() {ExternalId})
            ' The String result is returned exactly as the service sent it.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDetermineAutomaticUpdates(ByVal ExternalId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Pairs with EndDetermineAutomaticUpdates, which must receive the IAsyncResult
            ' returned here.
            Return Me.BeginInvoke("DetermineAutomaticUpdates", New Object() {ExternalId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDetermineAutomaticUpdates(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits if needed, then rethrows any failure from the call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DetermineAutomaticUpdatesAsync(ByVal ExternalId As String)
            ' Forwards with userState set to Nothing.
            Me.DetermineAutomaticUpdatesAsync(ExternalId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DetermineAutomaticUpdatesAsync(ByVal ExternalId As String, ByVal userState As Object)
            ' Caches the delegate the first time this operation runs asynchronously.
            If (Me.DetermineAutomaticUpdatesOperationCompleted Is Nothing) Then
                Me.DetermineAutomaticUpdatesOperationCompleted = AddressOf Me.OnDetermineAutomaticUpdatesOperationCompleted
            End If
            ' The result is delivered later through DetermineAutomaticUpdatesCompleted.
            Me.InvokeAsync("DetermineAutomaticUpdates", New Object() {ExternalId}, Me.DetermineAutomaticUpdatesOperationCompleted, userState)
        End Sub
        
        Private Sub OnDetermineAutomaticUpdatesOperationCompleted(ByVal arg As Object)
            ' Skipped when DetermineAutomaticUpdatesCompleted has no handlers.
            If (Not (Me.DetermineAutomaticUpdatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DetermineAutomaticUpdatesCompleted(Me, New DetermineAutomaticUpdatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/InsertNewParticipantAndReturnDCN", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function InsertNewParticipantAndReturnDCN(ByVal LastName As String, ByVal FirstName As String, ByVal MiddleInitial As String, ByVal SSN As String, ByVal Gender As String, ByVal DOB As String, ByVal RaceCode As String, ByVal Language As String) As <System.Xml.Serialization.XmlElementAttribute("InsertNewParticipantAndReturnDCNResult")> String
            ' Eight strings are sent in exactly this order: LastName, FirstName, MiddleInitial,
            ' SSN, Gender, DOB, RaceCode, Language. DOB is a String here, so the caller's text
            ' goes out unchanged, with no date formatting or checking in the proxy.
            Dim results() As Object = Me.Invoke("InsertNewParticipantAndReturnDCN", New Object() {LastName, FirstName, MiddleInitial, SSN, Gender, DOB, RaceCode, Language})
            ' The insert's String reply is handed back without parsing, so any checking of it
            ' happens in the caller.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginInsertNewParticipantAndReturnDCN(ByVal LastName As String, ByVal FirstName As String, ByVal MiddleInitial As String, ByVal SSN As String, ByVal Gender As String, ByVal DOB As String, ByVal RaceCode As String, ByVal Language As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Must list the eight fields in the same order as the blocking form, or values would
            ' land in the wrong request elements.
            Return Me.BeginInvoke("InsertNewParticipantAndReturnDCN", New Object() {LastName, FirstName, MiddleInitial, SSN, Gender, DOB, RaceCode, Language}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndInsertNewParticipantAndReturnDCN(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any failure from the insert started by
            ' BeginInsertNewParticipantAndReturnDCN.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub InsertNewParticipantAndReturnDCNAsync(ByVal LastName As String, ByVal FirstName As String, ByVal MiddleInitial As String, ByVal SSN As String, ByVal Gender As String, ByVal DOB As String, ByVal RaceCode As String, ByVal Language As String)
            ' Forwards all eight fields plus Nothing for userState.
            Me.InsertNewParticipantAndReturnDCNAsync(LastName, FirstName, MiddleInitial, SSN, Gender, DOB, RaceCode, Language, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub InsertNewParticipantAndReturnDCNAsync(ByVal LastName As String, ByVal FirstName As String, ByVal MiddleInitial As String, ByVal SSN As String, ByVal Gender As String, ByVal DOB As String, ByVal RaceCode As String, ByVal Language As String, ByVal userState As Object)
            ' Creates the insert's completion delegate once and reuses it for later calls.
            If (Me.InsertNewParticipantAndReturnDCNOperationCompleted Is Nothing) Then
                Me.InsertNewParticipantAndReturnDCNOperationCompleted = AddressOf Me.OnInsertNewParticipantAndReturnDCNOperationCompleted
            End If
            ' The result of the insert arrives only through
            ' InsertNewParticipantAndReturnDCNCompleted.
            Me.InvokeAsync("InsertNewParticipantAndReturnDCN", New Object() {LastName, FirstName, MiddleInitial, SSN, Gender, DOB, RaceCode, Language}, Me.InsertNewParticipantAndReturnDCNOperationCompleted, userState)
        End Sub
        
        Private Sub OnInsertNewParticipantAndReturnDCNOperationCompleted(ByVal arg As Object)
            ' If there are no InsertNewParticipantAndReturnDCNCompleted subscribers, the finished
            ' insert is not reported.
            If (Not (Me.InsertNewParticipantAndReturnDCNCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers read the returned String, or Error for a failed call, from these
                ' typed arguments.
                RaiseEvent InsertNewParticipantAndReturnDCNCompleted(Me, New InsertNewParticipantAndReturnDCNCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/UpdateParticipantInVelvirex", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function UpdateParticipantInVelvirex(ByVal DCN As String, ByVal LastName As String, ByVal FirstName As String, ByVal MiddleInitial As String, ByVal SSN As String, ByVal Gender As String, ByVal DOB As String, ByVal RaceCode As String, ByVal Language As String) As <System.Xml.Serialization.XmlElementAttribute("UpdateParticipantInVelvirexResult")> String
            ' Sends the same eight fields as the insert, preceded by DCN, for nine entries in all.
            ' Because mapping is by position, dropping DCN would shift every field one slot, for
            ' example putting LastName into DCN's element and Language into RaceCode's.
            Dim results() As Object = Me.Invoke("UpdateParticipantInVelvirex", New Object() {DCN, LastName, FirstName, MiddleInitial, SSN, Gender, DOB, RaceCode, Language})
            ' The update's reply comes back as raw text.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginUpdateParticipantInVelvirex(ByVal DCN As String, ByVal LastName As String, ByVal FirstName As String, ByVal MiddleInitial As String, ByVal SSN As String, ByVal Gender As String, ByVal DOB As String, ByVal RaceCode As String, ByVal Language As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same nine-element array as the blocking update, in the same order.
            Return Me.BeginInvoke("UpdateParticipantInVelvirex", New Object() {DCN, LastName, FirstName, MiddleInitial, SSN, Gender, DOB, RaceCode, Language}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUpdateParticipantInVelvirex(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the update started by the matching Begin method and rethrows any error it
            ' raised.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateParticipantInVelvirexAsync(ByVal DCN As String, ByVal LastName As String, ByVal FirstName As String, ByVal MiddleInitial As String, ByVal SSN As String, ByVal Gender As String, ByVal DOB As String, ByVal RaceCode As String, ByVal Language As String)
            ' Forwards the nine fields with userState set to Nothing.
            Me.UpdateParticipantInVelvirexAsync(DCN, LastName, FirstName, MiddleInitial, SSN, Gender, DOB, RaceCode, Language, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateParticipantInVelvirexAsync(ByVal DCN As String, ByVal LastName As String, ByVal FirstName As String, ByVal MiddleInitial As String, ByVal SSN As String, ByVal Gender As String, ByVal DOB As String, ByVal RaceCode As String, ByVal Language As String, ByVal userState As Object)
            ' Creates the update's completion delegate once and reuses it.
            If (Me.UpdateParticipantInVelvirexOperationCompleted Is Nothing) Then
                Me.UpdateParticipantInVelvirexOperationCompleted = AddressOf Me.OnUpdateParticipantInVelvirexOperationCompleted
            End If
            ' The update runs in the background, and the caller learns the outcome only from the
            ' completed event.
            Me.InvokeAsync("UpdateParticipantInVelvirex", New Object() {DCN, LastName, FirstName, MiddleInitial, SSN, Gender, DOB, RaceCode, Language}, Me.UpdateParticipantInVelvirexOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateParticipantInVelvirexOperationCompleted(ByVal arg As Object)
            ' Does nothing when the update's completed event has no handlers.
            If (Not (Me.UpdateParticipantInVelvirexCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateParticipantInVelvirexCompleted(Me, New UpdateParticipantInVelvirexCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SearchExternalSystem", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function SearchExternalSystem(ByVal DCN As String, ByVal SSN As String, ByVal LastName As String, ByVal FirstName As String, ByVal DOB As String, ByVal Gender As String) As <System.Xml.Serialization.XmlElementAttribute("SearchExternalSystemResult")> String
            ' Six strings in the order DCN, SSN, LastName, FirstName, DOB, Gender. This order
            ' differs from both the insert and the duplicate search, so edits here need particular
            ' care.
            Dim results() As Object = Me.Invoke("SearchExternalSystem", New Object() {DCN, SSN, LastName, FirstName, DOB, Gender})
            ' Returns the search reply as the service's raw String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSearchExternalSystem(ByVal DCN As String, ByVal SSN As String, ByVal LastName As String, ByVal FirstName As String, ByVal DOB As String, ByVal Gender As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Keeps the same six-argument order as the blocking search.
            Return Me.BeginInvoke("SearchExternalSystem", New Object() {DCN, SSN, LastName, FirstName, DOB, Gender}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSearchExternalSystem(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any error from the search started by BeginSearchExternalSystem.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SearchExternalSystemAsync(ByVal DCN As String, ByVal SSN As String, ByVal LastName As String, ByVal FirstName As String, ByVal DOB As String, ByVal Gender As String)
            ' Forwards with Nothing as userState.
            Me.SearchExternalSystemAsync(DCN, SSN, LastName, FirstName, DOB, Gender, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SearchExternalSystemAsync(ByVal DCN As String, ByVal SSN As String, ByVal LastName As String, ByVal FirstName As String, ByVal DOB As String, ByVal Gender As String, ByVal userState As Object)
            ' Creates the search's completion delegate on first use.
            If (Me.SearchExternalSystemOperationCompleted Is Nothing) Then
                Me.SearchExternalSystemOperationCompleted = AddressOf Me.OnSearchExternalSystemOperationCompleted
            End If
            ' The search result arrives through SearchExternalSystemCompleted, not from this call.
            Me.InvokeAsync("SearchExternalSystem", New Object() {DCN, SSN, LastName, FirstName, DOB, Gender}, Me.SearchExternalSystemOperationCompleted, userState)
        End Sub
        
        Private Sub OnSearchExternalSystemOperationCompleted(ByVal arg As Object)
            ' A search that finishes with no subscribers is not reported.
            If (Not (Me.SearchExternalSystemCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SearchExternalSystemCompleted(Me, New SearchExternalSystemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveDupScenerio1", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function SaveDupScenerio1(ByVal DupDataXML As String) As <System.Xml.Serialization.XmlElementAttribute("SaveDupScenerio1Result")> String
            ' DupDataXML goes out as one string element. The serializer escapes its markup as
            ' text, so the service receives the XML as a string value rather than as nested
            ' elements.
            Dim results() As Object = Me.Invoke("SaveDupScenerio1", New Object() {DupDataXML})
            ' The save's reply is returned as the service's String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveDupScenerio1(ByVal DupDataXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same single-element array as the blocking save.
            Return Me.BeginInvoke("SaveDupScenerio1", New Object() {DupDataXML}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveDupScenerio1(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any failure from the save before its result is read.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveDupScenerio1Async(ByVal DupDataXML As String)
            ' Forwards with Nothing as userState.
            Me.SaveDupScenerio1Async(DupDataXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveDupScenerio1Async(ByVal DupDataXML As String, ByVal userState As Object)
            ' The save's completion delegate is created only when it is Nothing and then kept for
            ' later calls.
            If (Me.SaveDupScenerio1OperationCompleted Is Nothing) Then
                Me.SaveDupScenerio1OperationCompleted = AddressOf Me.OnSaveDupScenerio1OperationCompleted
            End If
            ' Sends DupDataXML without blocking; the cached SaveDupScenerio1OperationCompleted
            ' delegate receives the outcome.
            Me.InvokeAsync("SaveDupScenerio1", New Object() {DupDataXML}, Me.SaveDupScenerio1OperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
