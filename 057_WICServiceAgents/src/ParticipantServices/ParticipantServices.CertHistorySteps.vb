' Client proxy methods that send SOAP calls for nutrition assessment checks, certification step
' history, interview agency records and a prescriptions report, each expecting one string back
' from the server's wrapped response. Most operations come in three forms: a blocking call through
' Invoke, a Begin/End pair over BeginInvoke and EndInvoke, and event-based Async overloads built
' on InvokeAsync. Each Async path caches a completion delegate in a field on first use. Its
' handler casts the completion argument to InvokeCompletedEventArgs and raises the operation's
' Completed event only when a handler is attached. The forms share no state beyond those delegate
' fields and the class's events.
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
        
        '''<remarks/>
        Public Overloads Sub GetNutritionAssessmentExistsAsync(ByVal pStateWicID As String, ByVal pCertStartDate As Date, ByVal pContactDate As Date, ByVal userState As Object)
            ' The completion delegate is built on the first Async call and kept in its field, so
            ' every later call on this proxy instance reuses the same delegate instead of creating
            ' a new one.
            If (Me.GetNutritionAssessmentExistsOperationCompleted Is Nothing) Then
                Me.GetNutritionAssessmentExistsOperationCompleted = AddressOf Me.OnGetNutritionAssessmentExistsOperationCompleted
            End If
            ' InvokeAsync finds the web method by this name string, so the string must equal the
            ' synchronous method's name exactly. The array must follow that method's parameter
            ' order because values are serialized by position. userState is handed back untouched
            ' in the completion arguments.
            Me.InvokeAsync("GetNutritionAssessmentExists", New Object() {pStateWicID, pCertStartDate, pContactDate}, Me.GetNutritionAssessmentExistsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per InvokeAsync call, whether the call succeeded, failed or was cancelled.
        ''' InvokeAsync posts it through the synchronization context captured when the call started,
        ''' so in a UI application the event fires on the thread that made the call.
        ''' </summary>
        Private Sub OnGetNutritionAssessmentExistsOperationCompleted(ByVal arg As Object)
            ' The backing delegate field that VB creates for the declared event is Nothing while
            ' no handler is subscribed. In that case the response, including any error, is
            ' discarded without notice.
            If (Not (Me.GetNutritionAssessmentExistsCompletedEvent) Is Nothing) Then
                ' The argument arrives typed as Object because it comes through a
                ' SendOrPostCallback. The cast relies on InvokeAsync always passing an
                ' InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are forwarded as they are, next to the positional Results
                ' array. A handler should check them before reading the result from the event
                ' arguments.
                RaiseEvent GetNutritionAssessmentExistsCompleted(Me, New GetNutritionAssessmentExistsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetNutritionAssessmentHasRiskF"& _ 
            "actors", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetNutritionAssessmentHasRiskFactors(ByVal pStateWicID As String, ByVal pCertStartDate As Date, ByVal pContactDate As Date) As String
            ' Invoke blocks until the response arrives. Under the wrapped, literal style, each
            ' parameter name becomes an element name inside the request, so renaming a parameter
            ' here changes the message sent. A SOAP fault from the server surfaces as a thrown
            ' SoapException and no value is returned.
            Dim results() As Object = Me.Invoke("GetNutritionAssessmentHasRiskFactors", New Object() {pStateWicID, pCertStartDate, pContactDate})
            ' With a single return value the response array holds exactly one slot. If the server
            ' leaves the return element empty, the cast yields Nothing rather than an empty
            ' string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetNutritionAssessmentHasRiskFactors(ByVal pStateWicID As String, ByVal pCertStartDate As Date, ByVal pContactDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once with an IAsyncResult that must later be passed to
            ' EndGetNutritionAssessmentHasRiskFactors. The result and any server error only
            ' surface there; the optional callback is invoked once the call completes.
            Return Me.BeginInvoke("GetNutritionAssessmentHasRiskFactors", New Object() {pStateWicID, pCertStartDate, pContactDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetNutritionAssessmentHasRiskFactors(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call is still running and rethrows any error from it. The
            ' asyncResult must come from the matching Begin method, since the result is read
            ' purely by position.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetNutritionAssessmentHasRiskFactorsAsync(ByVal pStateWicID As String, ByVal pCertStartDate As Date, ByVal pContactDate As Date)
            ' Passes Nothing as userState, so the completion arguments carry no caller token to
            ' tell overlapping calls of this operation apart.
            Me.GetNutritionAssessmentHasRiskFactorsAsync(pStateWicID, pCertStartDate, pContactDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetNutritionAssessmentHasRiskFactorsAsync(ByVal pStateWicID As String, ByVal pCertStartDate As Date, ByVal pContactDate As Date, ByVal userState As Object)
            ' Same lazy one-time setup of the completion delegate, kept in a field of its own for
            ' this operation.
            If (Me.GetNutritionAssessmentHasRiskFactorsOperationCompleted Is Nothing) Then
                Me.GetNutritionAssessmentHasRiskFactorsOperationCompleted = AddressOf Me.OnGetNutritionAssessmentHasRiskFactorsOperationCompleted
            End If
            ' The operation name and the three argument positions must stay in step with
            ' GetNutritionAssessmentHasRiskFactors. The SOAP action, namespaces and extension
            ' attribute are all taken from that method's attributes.
            Me.InvokeAsync("GetNutritionAssessmentHasRiskFactors", New Object() {pStateWicID, pCertStartDate, pContactDate}, Me.GetNutritionAssessmentHasRiskFactorsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetNutritionAssessmentHasRiskFactorsOperationCompleted(ByVal arg As Object)
            ' Without a subscriber the returned string is dropped. Callers of the Async overloads
            ' must attach the Completed handler before starting the call.
            If (Not (Me.GetNutritionAssessmentHasRiskFactorsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The result is wrapped in the operation-specific event arguments class, built
                ' from the same four values InvokeAsync produced.
                RaiseEvent GetNutritionAssessmentHasRiskFactorsCompleted(Me, New GetNutritionAssessmentHasRiskFactorsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetNutritionAssessmentQuickVie"& _ 
            "w", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetNutritionAssessmentQuickView(ByVal pStateWicID As String, ByVal pCertStartDate As Date, ByVal pContactDate As Date) As String
            ' The two attributes on this method are listed in the opposite order to the previous
            ' operation, which has no effect since attribute order carries no meaning. Date
            ' parameters are serialized as xs:dateTime values.
            Dim results() As Object = Me.Invoke("GetNutritionAssessmentQuickView", New Object() {pStateWicID, pCertStartDate, pContactDate})
            ' Reads the single return slot. A missing value comes back as Nothing, so callers
            ' comparing the result should allow for that.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetNutritionAssessmentQuickView(ByVal pStateWicID As String, ByVal pCertStartDate As Date, ByVal pContactDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking. The three values must keep the order of
            ' the synchronous method's parameters.
            Return Me.BeginInvoke("GetNutritionAssessmentQuickView", New Object() {pStateWicID, pCertStartDate, pContactDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetNutritionAssessmentQuickView(ByVal asyncResult As System.IAsyncResult) As String
            ' Must be called exactly with the IAsyncResult from
            ' BeginGetNutritionAssessmentQuickView. Any failure of the call is raised here rather
            ' than in the Begin method.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetNutritionAssessmentQuickViewAsync(ByVal pStateWicID As String, ByVal pCertStartDate As Date, ByVal pContactDate As Date)
            ' Convenience overload that supplies Nothing for userState.
            Me.GetNutritionAssessmentQuickViewAsync(pStateWicID, pCertStartDate, pContactDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetNutritionAssessmentQuickViewAsync(ByVal pStateWicID As String, ByVal pCertStartDate As Date, ByVal pContactDate As Date, ByVal userState As Object)
            If (Me.GetNutritionAssessmentQuickViewOperationCompleted Is Nothing) Then
                ' Cached once; because the field is per instance, each proxy object keeps its own
                ' delegate.
                Me.GetNutritionAssessmentQuickViewOperationCompleted = AddressOf Me.OnGetNutritionAssessmentQuickViewOperationCompleted
            End If
            ' Sent with the same operation name as the synchronous method, so the same SOAP
            ' settings and extension apply to this path.
            Me.InvokeAsync("GetNutritionAssessmentQuickView", New Object() {pStateWicID, pCertStartDate, pContactDate}, Me.GetNutritionAssessmentQuickViewOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetNutritionAssessmentQuickViewOperationCompleted(ByVal arg As Object)
            ' No event is raised when nobody has subscribed, and the result is not kept anywhere.
            If (Not (Me.GetNutritionAssessmentQuickViewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied straight from
                ' InvokeCompletedEventArgs into this operation's own arguments type.
                RaiseEvent GetNutritionAssessmentQuickViewCompleted(Me, New GetNutritionAssessmentQuickViewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/CheckForDuplicateNutritionAsse"& _ 
            "ssmentContact", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function CheckForDuplicateNutritionAssessmentContact(ByVal pStateWicID As String, ByVal pContactDate As Date, ByVal pNutritionAssessmentContactID As Integer) As String
            ' The Integer is always written to the request, so an ID of 0 still goes out as an
            ' element with value 0. A pStateWicID of Nothing is left out of the request element
            ' entirely.
            Dim results() As Object = Me.Invoke("CheckForDuplicateNutritionAssessmentContact", New Object() {pStateWicID, pContactDate, pNutritionAssessmentContactID})
            ' The server's answer comes back as plain text, with no parsing done in this proxy.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginCheckForDuplicateNutritionAssessmentContact(ByVal pStateWicID As String, ByVal pContactDate As Date, ByVal pNutritionAssessmentContactID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Argument order here is state ID, contact date, then contact ID, matching the
            ' synchronous signature. Swapping them would send values under the wrong elements.
            Return Me.BeginInvoke("CheckForDuplicateNutritionAssessmentContact", New Object() {pStateWicID, pContactDate, pNutritionAssessmentContactID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCheckForDuplicateNutritionAssessmentContact(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the call started by BeginCheckForDuplicateNutritionAssessmentContact
            ' completes, then returns its one string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CheckForDuplicateNutritionAssessmentContactAsync(ByVal pStateWicID As String, ByVal pContactDate As Date, ByVal pNutritionAssessmentContactID As Integer)
            ' Forwards with Nothing as userState to the overload that takes one.
            Me.CheckForDuplicateNutritionAssessmentContactAsync(pStateWicID, pContactDate, pNutritionAssessmentContactID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CheckForDuplicateNutritionAssessmentContactAsync(ByVal pStateWicID As String, ByVal pContactDate As Date, ByVal pNutritionAssessmentContactID As Integer, ByVal userState As Object)
            ' Lazily assigned the first time this operation is started asynchronously on the
            ' instance.
            If (Me.CheckForDuplicateNutritionAssessmentContactOperationCompleted Is Nothing) Then
                Me.CheckForDuplicateNutritionAssessmentContactOperationCompleted = AddressOf Me.OnCheckForDuplicateNutritionAssessmentContactOperationCompleted
            End If
            ' The completion delegate passed here is what later routes the response to
            ' OnCheckForDuplicateNutritionAssessmentContactOperationCompleted.
            Me.InvokeAsync("CheckForDuplicateNutritionAssessmentContact", New Object() {pStateWicID, pContactDate, pNutritionAssessmentContactID}, Me.CheckForDuplicateNutritionAssessmentContactOperationCompleted, userState)
        End Sub
        
        Private Sub OnCheckForDuplicateNutritionAssessmentContactOperationCompleted(ByVal arg As Object)
            ' The check reads the event's hidden backing field, so subscribing after the call
            ' starts still receives the event if done before completion.
            If (Not (Me.CheckForDuplicateNutritionAssessmentContactCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled reach the handler unchanged; the proxy itself neither
                ' retries nor logs.
                RaiseEvent CheckForDuplicateNutritionAssessmentContactCompleted(Me, New CheckForDuplicateNutritionAssessmentContactCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/CheckInterviewAgencyRecordInUse"& _ 
            "", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckInterviewAgencyRecordInUse(ByVal pAgencyID As String, ByVal pWicStatus As String, ByVal pAgeCategoryID As String, ByVal pAmountBreastfeeding As String, ByVal pQuestionID As Integer, ByVal pAnswerID As Integer) As String
            ' Four strings and two integers are sent in this order. A string passed as Nothing is
            ' omitted from the request, while both integers are always written, even when they are
            ' 0.
            Dim results() As Object = Me.Invoke("CheckInterviewAgencyRecordInUse", New Object() {pAgencyID, pWicStatus, pAgeCategoryID, pAmountBreastfeeding, pQuestionID, pAnswerID})
            ' Returns the server's string answer unchanged.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginCheckInterviewAgencyRecordInUse(ByVal pAgencyID As String, ByVal pWicStatus As String, ByVal pAgeCategoryID As String, ByVal pAmountBreastfeeding As String, ByVal pQuestionID As Integer, ByVal pAnswerID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of the same six-value request; the order must match
            ' CheckInterviewAgencyRecordInUse exactly.
            Return Me.BeginInvoke("CheckInterviewAgencyRecordInUse", New Object() {pAgencyID, pWicStatus, pAgeCategoryID, pAmountBreastfeeding, pQuestionID, pAnswerID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCheckInterviewAgencyRecordInUse(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any failure of the call started by BeginCheckInterviewAgencyRecordInUse.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CheckInterviewAgencyRecordInUseAsync(ByVal pAgencyID As String, ByVal pWicStatus As String, ByVal pAgeCategoryID As String, ByVal pAmountBreastfeeding As String, ByVal pQuestionID As Integer, ByVal pAnswerID As Integer)
            ' Supplies Nothing for userState.
            Me.CheckInterviewAgencyRecordInUseAsync(pAgencyID, pWicStatus, pAgeCategoryID, pAmountBreastfeeding, pQuestionID, pAnswerID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CheckInterviewAgencyRecordInUseAsync(ByVal pAgencyID As String, ByVal pWicStatus As String, ByVal pAgeCategoryID As String, ByVal pAmountBreastfeeding As String, ByVal pQuestionID As Integer, ByVal pAnswerID As Integer, ByVal userState As Object)
            ' One-time setup of this operation's completion delegate on the instance.
            If (Me.CheckInterviewAgencyRecordInUseOperationCompleted Is Nothing) Then
                Me.CheckInterviewAgencyRecordInUseOperationCompleted = AddressOf Me.OnCheckInterviewAgencyRecordInUseOperationCompleted
            End If
            ' Uses the same name and argument order as the synchronous method, so all three call
            ' forms send identical requests.
            Me.InvokeAsync("CheckInterviewAgencyRecordInUse", New Object() {pAgencyID, pWicStatus, pAgeCategoryID, pAmountBreastfeeding, pQuestionID, pAnswerID}, Me.CheckInterviewAgencyRecordInUseOperationCompleted, userState)
        End Sub
        
        Private Sub OnCheckInterviewAgencyRecordInUseOperationCompleted(ByVal arg As Object)
            ' Skips raising the event, and so loses the result, when no handler is attached.
            If (Not (Me.CheckInterviewAgencyRecordInUseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the completion data in this operation's own arguments type before raising
                ' the event.
                RaiseEvent CheckInterviewAgencyRecordInUseCompleted(Me, New CheckInterviewAgencyRecordInUseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/CreateCertStepsInCertHistory"& _ 
            "", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function CreateCertStepsInCertHistory(ByVal CertID As Integer, ByVal CertType As String, ByVal EBTEnabled As Boolean, ByVal UserID As String, ByVal Timestamp As String, ByVal MachineID As String) As String
            ' EBTEnabled goes out as an xs:boolean and CertID as an xs:int. Timestamp is a String,
            ' so it is sent exactly as the caller formatted it, with no date conversion of the
            ' kind the Date parameters above receive.
            Dim results() As Object = Me.Invoke("CreateCertStepsInCertHistory", New Object() {CertID, CertType, EBTEnabled, UserID, Timestamp, MachineID})
            ' The server's reply is a single string that the caller must interpret.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginCreateCertStepsInCertHistory(ByVal CertID As Integer, ByVal CertType As String, ByVal EBTEnabled As Boolean, ByVal UserID As String, ByVal Timestamp As String, ByVal MachineID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same six values in the same order as CreateCertStepsInCertHistory, sent without
            ' blocking.
            Return Me.BeginInvoke("CreateCertStepsInCertHistory", New Object() {CertID, CertType, EBTEnabled, UserID, Timestamp, MachineID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCreateCertStepsInCertHistory(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the string from the finished call, or throws the error the call met.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CreateCertStepsInCertHistoryAsync(ByVal CertID As Integer, ByVal CertType As String, ByVal EBTEnabled As Boolean, ByVal UserID As String, ByVal Timestamp As String, ByVal MachineID As String)
            ' Passes Nothing as userState.
            Me.CreateCertStepsInCertHistoryAsync(CertID, CertType, EBTEnabled, UserID, Timestamp, MachineID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CreateCertStepsInCertHistoryAsync(ByVal CertID As Integer, ByVal CertType As String, ByVal EBTEnabled As Boolean, ByVal UserID As String, ByVal Timestamp As String, ByVal MachineID As String, ByVal userState As Object)
            ' Cached delegate, assigned on first use only.
            If (Me.CreateCertStepsInCertHistoryOperationCompleted Is Nothing) Then
                Me.CreateCertStepsInCertHistoryOperationCompleted = AddressOf Me.OnCreateCertStepsInCertHistoryOperationCompleted
            End If
            ' The request and its SOAP settings are identical to the blocking form because the
            ' operation is looked up by this name.
            Me.InvokeAsync("CreateCertStepsInCertHistory", New Object() {CertID, CertType, EBTEnabled, UserID, Timestamp, MachineID}, Me.CreateCertStepsInCertHistoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateCertStepsInCertHistoryOperationCompleted(ByVal arg As Object)
            ' If nothing is subscribed, completion, including errors, goes unnoticed.
            If (Not (Me.CreateCertStepsInCertHistoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds this operation's event arguments from the four completion values and
                ' raises the event on this proxy.
                RaiseEvent CreateCertStepsInCertHistoryCompleted(Me, New CreateCertStepsInCertHistoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/UpdateCertStepInCertHistory", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function UpdateCertStepInCertHistory(ByVal CertID As Integer, ByVal CertType As String, ByVal CertStepID As String, ByVal CertStepAcknowledged As String, ByVal UserID As String, ByVal Timestamp As String, ByVal MachineID As String) As String
            ' Seven values are sent in order. CertStepID and CertStepAcknowledged are strings, so
            ' they reach the server exactly as passed, and a Nothing among the strings is left out
            ' of the request.
            Dim results() As Object = Me.Invoke("UpdateCertStepInCertHistory", New Object() {CertID, CertType, CertStepID, CertStepAcknowledged, UserID, Timestamp, MachineID})
            ' Returns the single string from the response.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginUpdateCertStepInCertHistory(ByVal CertID As Integer, ByVal CertType As String, ByVal CertStepID As String, ByVal CertStepAcknowledged As String, ByVal UserID As String, ByVal Timestamp As String, ByVal MachineID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start; keep the seven values in the same order as the synchronous
            ' method.
            Return Me.BeginInvoke("UpdateCertStepInCertHistory", New Object() {CertID, CertType, CertStepID, CertStepAcknowledged, UserID, Timestamp, MachineID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUpdateCertStepInCertHistory(ByVal asyncResult As System.IAsyncResult) As String
            ' Must receive the IAsyncResult from BeginUpdateCertStepInCertHistory.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateCertStepInCertHistoryAsync(ByVal CertID As Integer, ByVal CertType As String, ByVal CertStepID As String, ByVal CertStepAcknowledged As String, ByVal UserID As String, ByVal Timestamp As String, ByVal MachineID As String)
            ' Forwards with Nothing as userState.
            Me.UpdateCertStepInCertHistoryAsync(CertID, CertType, CertStepID, CertStepAcknowledged, UserID, Timestamp, MachineID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateCertStepInCertHistoryAsync(ByVal CertID As Integer, ByVal CertType As String, ByVal CertStepID As String, ByVal CertStepAcknowledged As String, ByVal UserID As String, ByVal Timestamp As String, ByVal MachineID As String, ByVal userState As Object)
            ' The delegate is created only on the first asynchronous call for this operation.
            If (Me.UpdateCertStepInCertHistoryOperationCompleted Is Nothing) Then
                Me.UpdateCertStepInCertHistoryOperationCompleted = AddressOf Me.OnUpdateCertStepInCertHistoryOperationCompleted
            End If
            ' Completion is routed to OnUpdateCertStepInCertHistoryOperationCompleted through the
            ' delegate given here.
            Me.InvokeAsync("UpdateCertStepInCertHistory", New Object() {CertID, CertType, CertStepID, CertStepAcknowledged, UserID, Timestamp, MachineID}, Me.UpdateCertStepInCertHistoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateCertStepInCertHistoryOperationCompleted(ByVal arg As Object)
            ' Raises nothing when the event has no subscribers.
            If (Not (Me.UpdateCertStepInCertHistoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler receives the result together with any error or cancellation flag.
                RaiseEvent UpdateCertStepInCertHistoryCompleted(Me, New UpdateCertStepInCertHistoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetCertHistoryControl", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetCertHistoryControl(ByVal CertID As Integer, ByVal CertType As String) As String
            ' Only two values are sent: the integer CertID, always written, and CertType, which is
            ' left out if Nothing.
            Dim results() As Object = Me.Invoke("GetCertHistoryControl", New Object() {CertID, CertType})
            ' Reads the one return slot as a string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetCertHistoryControl(ByVal CertID As Integer, ByVal CertType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of the two-value request.
            Return Me.BeginInvoke("GetCertHistoryControl", New Object() {CertID, CertType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetCertHistoryControl(ByVal asyncResult As System.IAsyncResult) As String
            ' Ends the call started by BeginGetCertHistoryControl and returns its string, or
            ' rethrows its error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCertHistoryControlAsync(ByVal CertID As Integer, ByVal CertType As String)
            ' Uses Nothing as userState.
            Me.GetCertHistoryControlAsync(CertID, CertType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCertHistoryControlAsync(ByVal CertID As Integer, ByVal CertType As String, ByVal userState As Object)
            ' Sets this operation's completion delegate once per instance.
            If (Me.GetCertHistoryControlOperationCompleted Is Nothing) Then
                Me.GetCertHistoryControlOperationCompleted = AddressOf Me.OnGetCertHistoryControlOperationCompleted
            End If
            ' Shares the name, and thus the SOAP settings, of GetCertHistoryControl.
            Me.InvokeAsync("GetCertHistoryControl", New Object() {CertID, CertType}, Me.GetCertHistoryControlOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCertHistoryControlOperationCompleted(ByVal arg As Object)
            ' When the backing field is Nothing, the completion data is discarded.
            If (Not (Me.GetCertHistoryControlCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the event with this operation's own arguments type.
                RaiseEvent GetCertHistoryControlCompleted(Me, New GetCertHistoryControlCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetMedicalPrescriptionsReportDa"& _ 
            "ta", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMedicalPrescriptionsReportData(ByVal pYear As String, ByVal pMonth As String, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pReturnSpecialFormulaItems As Boolean, ByVal pReturnFoodItems As Boolean) As String
            ' Year and month travel as strings, not numbers. The grantee, agency and service site
            ' IDs are each one string, so any grouping of several IDs inside them passes through
            ' this proxy untouched. The two Boolean flags are always written.
            Dim results() As Object = Me.Invoke("GetMedicalPrescriptionsReportData", New Object() {pYear, pMonth, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pReturnSpecialFormulaItems, pReturnFoodItems})
            ' Returns the single string produced by the server for these filters.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMedicalPrescriptionsReportData(ByVal pYear As String, ByVal pMonth As String, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pReturnSpecialFormulaItems As Boolean, ByVal pReturnFoodItems As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start with the same seven values in the same order.
            Return Me.BeginInvoke("GetMedicalPrescriptionsReportData", New Object() {pYear, pMonth, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pReturnSpecialFormulaItems, pReturnFoodItems}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMedicalPrescriptionsReportData(ByVal asyncResult As System.IAsyncResult) As String
            ' Must receive the IAsyncResult from BeginGetMedicalPrescriptionsReportData and
            ' rethrows any error from that call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMedicalPrescriptionsReportDataAsync(ByVal pYear As String, ByVal pMonth As String, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pReturnSpecialFormulaItems As Boolean, ByVal pReturnFoodItems As Boolean)
            ' Forwards to the overload that takes a userState, passing Nothing.
            Me.GetMedicalPrescriptionsReportDataAsync(pYear, pMonth, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pReturnSpecialFormulaItems, pReturnFoodItems, Nothing)
        End Sub
        
    End Class
    
End Namespace
