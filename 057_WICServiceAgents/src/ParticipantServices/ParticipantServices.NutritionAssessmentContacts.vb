' Client-side SOAP proxy calls for interview agency packages and nutrition assessment contacts.
' Each call forwards its arguments to a remote web method and hands back the single string the
' service returns. Most operations come in three shapes: a blocking call through Invoke, a
' Begin/End pair for callback-style use, and an event-based Async overload. The Async overload
' completes through a private handler that raises a matching Completed event. All forms of one
' operation pass the same method-name string. The event form lazily creates one callback delegate
' per operation and reuses it for later calls on the same proxy instance.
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
    Public Function BeginSaveInterviewAgencyPackageData(ByVal pInterviewAgencyPackageXml As String, ByVal pModifyUserId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The operation name must match a method of this class that carries the SOAP attribute,
        ' because the base class looks up the action and namespaces by that name. The Object array
        ' must list the arguments in the web method's parameter order, since wrapped parameters
        ' are matched by position.
        Return Me.BeginInvoke("SaveInterviewAgencyPackageData", New Object() {pInterviewAgencyPackageXml, pModifyUserId}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndSaveInterviewAgencyPackageData(ByVal asyncResult As System.IAsyncResult) As String
        ' EndInvoke waits for the request if it has not finished yet. It rethrows any SOAP fault
        ' or transport error the call hit, so failures surface here rather than in the Begin
        ' method.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' The service's single return value arrives in the first slot of the results array. CType
        ' turns a Nothing result into a Nothing string instead of throwing, so callers must handle
        ' Nothing.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub SaveInterviewAgencyPackageDataAsync(ByVal pInterviewAgencyPackageXml As String, ByVal pModifyUserId As String)
        ' With Nothing as userState, overlapping calls of this operation cannot be told apart in
        ' the Completed handler. Use the overload taking userState to tag each call.
        Me.SaveInterviewAgencyPackageDataAsync(pInterviewAgencyPackageXml, pModifyUserId, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub SaveInterviewAgencyPackageDataAsync(ByVal pInterviewAgencyPackageXml As String, ByVal pModifyUserId As String, ByVal userState As Object)
        ' The delegate is created on first use and then kept, so every event-based call of this
        ' operation on this proxy reports back through the same private handler.
        If (Me.SaveInterviewAgencyPackageDataOperationCompleted Is Nothing) Then
            Me.SaveInterviewAgencyPackageDataOperationCompleted = AddressOf Me.OnSaveInterviewAgencyPackageDataOperationCompleted
        End If
        ' InvokeAsync returns at once. Completion arrives later when the base class calls the
        ' stored delegate with an InvokeCompletedEventArgs, which the handler below unpacks.
        Me.InvokeAsync("SaveInterviewAgencyPackageData", New Object() {pInterviewAgencyPackageXml, pModifyUserId}, Me.SaveInterviewAgencyPackageDataOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Turns the base class's untyped completion callback into the typed Completed event. It
    ''' carries the results array, any error, the cancelled flag and the caller's userState.
    ''' </summary>
    Private Sub OnSaveInterviewAgencyPackageDataOperationCompleted(ByVal arg As Object)
        ' The hidden backing field of the event is Nothing while no handler is attached. This
        ' check skips building event arguments when nobody listens; RaiseEvent alone would also do
        ' nothing then.
        If (Not (Me.SaveInterviewAgencyPackageDataCompletedEvent) Is Nothing) Then
            ' The parameter is typed Object to fit the completion delegate's signature.
            ' InvokeAsync hands over an InvokeCompletedEventArgs, which is why this CType is
            ' expected to succeed.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Error, Cancelled and UserState are passed through unchanged. A handler should check
            ' Error and Cancelled before trusting the results, because a failed call leaves
            ' nothing usable in the results array.
            RaiseEvent SaveInterviewAgencyPackageDataCompleted(Me, New SaveInterviewAgencyPackageDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveInterviewAgencyPackageEditPo"& _ 
        "int", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
     CompressionSoapExtension()>  _
    Public Function SaveInterviewAgencyPackageEditPoint(ByVal pAgencyID As String, ByVal pInterviewType As String, ByVal pModifyUserID As String, ByVal pModifyDate As Date, ByVal pEditData As String) As String
        ' The attribute above joins its action string across two lines with &, so the full action
        ' ends in EditPoint. That action, the request and response namespaces, literal use and
        ' wrapped style decide how the request element is built. CompressionSoapExtension is added
        ' to this call's SOAP processing. Invoke blocks the calling thread for the round trip and
        ' throws a SoapException when the service replies with a fault.
        Dim results() As Object = Me.Invoke("SaveInterviewAgencyPackageEditPoint", New Object() {pAgencyID, pInterviewType, pModifyUserID, pModifyDate, pEditData})
        ' pModifyDate is written as an XML date-time, so its Kind (local, UTC or unspecified)
        ' affects how the time zone appears in the request.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Function BeginSaveInterviewAgencyPackageEditPoint(ByVal pAgencyID As String, ByVal pInterviewType As String, ByVal pModifyUserID As String, ByVal pModifyDate As Date, ByVal pEditData As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Returns an IAsyncResult at once. The caller must later pass it to
        ' EndSaveInterviewAgencyPackageEditPoint to get the string or the exception; the callback,
        ' if given, fires once the reply arrives.
        Return Me.BeginInvoke("SaveInterviewAgencyPackageEditPoint", New Object() {pAgencyID, pInterviewType, pModifyUserID, pModifyDate, pEditData}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndSaveInterviewAgencyPackageEditPoint(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' The result is read exactly as in the blocking form: first slot, converted to String,
        ' with Nothing passing through as Nothing.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub SaveInterviewAgencyPackageEditPointAsync(ByVal pAgencyID As String, ByVal pInterviewType As String, ByVal pModifyUserID As String, ByVal pModifyDate As Date, ByVal pEditData As String)
        ' Forwards with Nothing as userState. SaveInterviewAgencyPackageEditPointCompleted is
        ' still raised, but without a per-call tag.
        Me.SaveInterviewAgencyPackageEditPointAsync(pAgencyID, pInterviewType, pModifyUserID, pModifyDate, pEditData, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub SaveInterviewAgencyPackageEditPointAsync(ByVal pAgencyID As String, ByVal pInterviewType As String, ByVal pModifyUserID As String, ByVal pModifyDate As Date, ByVal pEditData As String, ByVal userState As Object)
        ' Each operation keeps its own delegate field. Completions of this operation therefore
        ' reach only this operation's handler and event; sharing one field across operations would
        ' raise the wrong event.
        If (Me.SaveInterviewAgencyPackageEditPointOperationCompleted Is Nothing) Then
            Me.SaveInterviewAgencyPackageEditPointOperationCompleted = AddressOf Me.OnSaveInterviewAgencyPackageEditPointOperationCompleted
        End If
        ' The five arguments go in the same order as the blocking call. Swapping pAgencyID and
        ' pModifyUserID still compiles, because both are strings, but sends them under the wrong
        ' parameter names.
        Me.InvokeAsync("SaveInterviewAgencyPackageEditPoint", New Object() {pAgencyID, pInterviewType, pModifyUserID, pModifyDate, pEditData}, Me.SaveInterviewAgencyPackageEditPointOperationCompleted, userState)
    End Sub
    
    Private Sub OnSaveInterviewAgencyPackageEditPointOperationCompleted(ByVal arg As Object)
        ' Same guard as the other handlers: skips work when
        ' SaveInterviewAgencyPackageEditPointCompleted has no subscribers.
        If (Not (Me.SaveInterviewAgencyPackageEditPointCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent SaveInterviewAgencyPackageEditPointCompleted(Me, New SaveInterviewAgencyPackageEditPointCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetNextInterviewAgencyValue", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
     CompressionSoapExtension()>  _
    Public Function GetNextInterviewAgencyValue(ByVal pTableName As String, ByVal pMachineID As String) As String
        ' Both arguments are strings and go in this order. The returned value is a string, so any
        ' numeric use needs parsing by the caller; a Nothing result passes through unchanged.
        Dim results() As Object = Me.Invoke("GetNextInterviewAgencyValue", New Object() {pTableName, pMachineID})
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Function BeginGetNextInterviewAgencyValue(ByVal pTableName As String, ByVal pMachineID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Same name and argument order as the blocking GetNextInterviewAgencyValue, so both forms
        ' share that method's SOAP attribute.
        Return Me.BeginInvoke("GetNextInterviewAgencyValue", New Object() {pTableName, pMachineID}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndGetNextInterviewAgencyValue(ByVal asyncResult As System.IAsyncResult) As String
        ' Exceptions from the remote call surface here, not in BeginGetNextInterviewAgencyValue.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub GetNextInterviewAgencyValueAsync(ByVal pTableName As String, ByVal pMachineID As String)
        ' Convenience overload for callers that do not need to match completions to calls.
        Me.GetNextInterviewAgencyValueAsync(pTableName, pMachineID, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub GetNextInterviewAgencyValueAsync(ByVal pTableName As String, ByVal pMachineID As String, ByVal userState As Object)
        ' Lazy setup; after the first event-based call this field keeps pointing at
        ' OnGetNextInterviewAgencyValueOperationCompleted for the life of the proxy.
        If (Me.GetNextInterviewAgencyValueOperationCompleted Is Nothing) Then
            Me.GetNextInterviewAgencyValueOperationCompleted = AddressOf Me.OnGetNextInterviewAgencyValueOperationCompleted
        End If
        Me.InvokeAsync("GetNextInterviewAgencyValue", New Object() {pTableName, pMachineID}, Me.GetNextInterviewAgencyValueOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetNextInterviewAgencyValueOperationCompleted(ByVal arg As Object)
        ' No event arguments are built unless GetNextInterviewAgencyValueCompleted has at least
        ' one handler attached.
        If (Not (Me.GetNextInterviewAgencyValueCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetNextInterviewAgencyValueCompleted(Me, New GetNextInterviewAgencyValueCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetMaterialIDsInUse", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
     CompressionSoapExtension()>  _
    Public Function GetMaterialIDsInUse() As String
        ' New Object(-1) {} declares an array whose upper bound is -1, which means zero elements.
        ' The request therefore carries no parameters, while Invoke still gets a non-Nothing
        ' array.
        Dim results() As Object = Me.Invoke("GetMaterialIDsInUse", New Object(-1) {})
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Function BeginGetMaterialIDsInUse(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Uses the same empty argument array as the blocking form, since the web method takes no
        ' parameters.
        Return Me.BeginInvoke("GetMaterialIDsInUse", New Object(-1) {}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndGetMaterialIDsInUse(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' The string returned is whatever the service sent for the material identifiers. Its
        ' format is left to the caller to parse.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub GetMaterialIDsInUseAsync()
        ' Only userState can vary here, since the operation has no other inputs.
        Me.GetMaterialIDsInUseAsync(Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub GetMaterialIDsInUseAsync(ByVal userState As Object)
        If (Me.GetMaterialIDsInUseOperationCompleted Is Nothing) Then
            Me.GetMaterialIDsInUseOperationCompleted = AddressOf Me.OnGetMaterialIDsInUseOperationCompleted
        End If
        ' Several overlapping calls can be in flight with different userState values. Each
        ' completion raises GetMaterialIDsInUseCompleted with its own userState.
        Me.InvokeAsync("GetMaterialIDsInUse", New Object(-1) {}, Me.GetMaterialIDsInUseOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetMaterialIDsInUseOperationCompleted(ByVal arg As Object)
        ' Skips creating GetMaterialIDsInUseCompletedEventArgs when no handler is subscribed.
        If (Not (Me.GetMaterialIDsInUseCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetMaterialIDsInUseCompleted(Me, New GetMaterialIDsInUseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteNutritionAssessmentContact"& _ 
        "", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
     CompressionSoapExtension()>  _
    Public Function DeleteNutritionAssessmentContact(ByVal pStateWicID As String, ByVal pContactDate As Date) As String
        ' The contact is identified on the wire by pStateWicID and pContactDate. The Date is sent
        ' with its time part, so 3:15 PM on a day is a different date-time in the request than
        ' midnight of that same day.
        Dim results() As Object = Me.Invoke("DeleteNutritionAssessmentContact", New Object() {pStateWicID, pContactDate})
        ' The outcome of the delete comes back only as this string. The proxy does not interpret
        ' it, so the caller must check its content.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Function BeginDeleteNutritionAssessmentContact(ByVal pStateWicID As String, ByVal pContactDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Arguments match the blocking delete in number and order, so the same SOAP attribute
        ' governs both.
        Return Me.BeginInvoke("DeleteNutritionAssessmentContact", New Object() {pStateWicID, pContactDate}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndDeleteNutritionAssessmentContact(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub DeleteNutritionAssessmentContactAsync(ByVal pStateWicID As String, ByVal pContactDate As Date)
        ' Forwards with Nothing as userState, so a handler cannot tell which delete finished if
        ' several overlap.
        Me.DeleteNutritionAssessmentContactAsync(pStateWicID, pContactDate, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub DeleteNutritionAssessmentContactAsync(ByVal pStateWicID As String, ByVal pContactDate As Date, ByVal userState As Object)
        If (Me.DeleteNutritionAssessmentContactOperationCompleted Is Nothing) Then
            Me.DeleteNutritionAssessmentContactOperationCompleted = AddressOf Me.OnDeleteNutritionAssessmentContactOperationCompleted
        End If
        ' The delete runs in the background. Its string result or error reaches
        ' DeleteNutritionAssessmentContactCompleted through the handler below.
        Me.InvokeAsync("DeleteNutritionAssessmentContact", New Object() {pStateWicID, pContactDate}, Me.DeleteNutritionAssessmentContactOperationCompleted, userState)
    End Sub
    
    Private Sub OnDeleteNutritionAssessmentContactOperationCompleted(ByVal arg As Object)
        If (Not (Me.DeleteNutritionAssessmentContactCompletedEvent) Is Nothing) Then
            ' The cast relies on InvokeAsync delivering InvokeCompletedEventArgs, as it does for
            ' every operation here.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent DeleteNutritionAssessmentContactCompleted(Me, New DeleteNutritionAssessmentContactCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetNextNutritionAssessmentValue", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
     CompressionSoapExtension()>  _
    Public Function GetNextNutritionAssessmentValue(ByVal pTableName As String) As String
        ' Only the table name is sent. The result is a string, and any numeric meaning is left to
        ' the caller.
        Dim results() As Object = Me.Invoke("GetNextNutritionAssessmentValue", New Object() {pTableName})
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Function BeginGetNextNutritionAssessmentValue(ByVal pTableName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Start the request here and pass the returned IAsyncResult to
        ' EndGetNextNutritionAssessmentValue to collect the value.
        Return Me.BeginInvoke("GetNextNutritionAssessmentValue", New Object() {pTableName}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndGetNextNutritionAssessmentValue(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub GetNextNutritionAssessmentValueAsync(ByVal pTableName As String)
        ' Passes Nothing as userState; completions still raise
        ' GetNextNutritionAssessmentValueCompleted.
        Me.GetNextNutritionAssessmentValueAsync(pTableName, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub GetNextNutritionAssessmentValueAsync(ByVal pTableName As String, ByVal userState As Object)
        If (Me.GetNextNutritionAssessmentValueOperationCompleted Is Nothing) Then
            ' Bound once and reused. Clearing this field would only cause it to be rebound on the
            ' next call.
            Me.GetNextNutritionAssessmentValueOperationCompleted = AddressOf Me.OnGetNextNutritionAssessmentValueOperationCompleted
        End If
        Me.InvokeAsync("GetNextNutritionAssessmentValue", New Object() {pTableName}, Me.GetNextNutritionAssessmentValueOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetNextNutritionAssessmentValueOperationCompleted(ByVal arg As Object)
        ' No handlers means the completion is silently dropped, including any error the call
        ' produced.
        If (Not (Me.GetNextNutritionAssessmentValueCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetNextNutritionAssessmentValueCompleted(Me, New GetNextNutritionAssessmentValueCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetPreviousNutritionAssessmentAnswer"& _ 
        "s", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
     CompressionSoapExtension()>  _
    Public Function GetPreviousNutritionAssessmentAnswers(ByVal pHouseholdID As String, ByVal pStateWicID As String, ByVal pContactDate As Date, ByVal pInterviewTextID As Integer) As String
        ' pInterviewTextID is an Integer, so it is written as an XML int; the other three are
        ' strings and a date-time. All four go positionally in the order the web method declares
        ' them.
        Dim results() As Object = Me.Invoke("GetPreviousNutritionAssessmentAnswers", New Object() {pHouseholdID, pStateWicID, pContactDate, pInterviewTextID})
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Function BeginGetPreviousNutritionAssessmentAnswers(ByVal pHouseholdID As String, ByVal pStateWicID As String, ByVal pContactDate As Date, ByVal pInterviewTextID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Keep this argument list in step with the blocking form. A parameter added to one form
        ' but not the other would send a mismatched request.
        Return Me.BeginInvoke("GetPreviousNutritionAssessmentAnswers", New Object() {pHouseholdID, pStateWicID, pContactDate, pInterviewTextID}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndGetPreviousNutritionAssessmentAnswers(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' The previous answers come back as one string. Any structure inside it must be parsed by
        ' the caller.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub GetPreviousNutritionAssessmentAnswersAsync(ByVal pHouseholdID As String, ByVal pStateWicID As String, ByVal pContactDate As Date, ByVal pInterviewTextID As Integer)
        Me.GetPreviousNutritionAssessmentAnswersAsync(pHouseholdID, pStateWicID, pContactDate, pInterviewTextID, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub GetPreviousNutritionAssessmentAnswersAsync(ByVal pHouseholdID As String, ByVal pStateWicID As String, ByVal pContactDate As Date, ByVal pInterviewTextID As Integer, ByVal userState As Object)
        If (Me.GetPreviousNutritionAssessmentAnswersOperationCompleted Is Nothing) Then
            Me.GetPreviousNutritionAssessmentAnswersOperationCompleted = AddressOf Me.OnGetPreviousNutritionAssessmentAnswersOperationCompleted
        End If
        ' The four arguments and userState are handed to InvokeAsync. userState comes back
        ' unchanged on GetPreviousNutritionAssessmentAnswersCompleted so the caller can match
        ' replies to requests.
        Me.InvokeAsync("GetPreviousNutritionAssessmentAnswers", New Object() {pHouseholdID, pStateWicID, pContactDate, pInterviewTextID}, Me.GetPreviousNutritionAssessmentAnswersOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetPreviousNutritionAssessmentAnswersOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetPreviousNutritionAssessmentAnswersCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetPreviousNutritionAssessmentAnswersCompleted(Me, New GetPreviousNutritionAssessmentAnswersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveNutritionAssessmentContact", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
     CompressionSoapExtension()>  _
    Public Function SaveNutritionAssessmentContact(ByVal pNutritionAssessmentPackageXml As String, ByVal pModifyUserID As String) As String
        ' The package travels as a single XML string, so it is escaped as text inside the SOAP
        ' body rather than nested as elements. For example, each < becomes &lt;. The proxy does
        ' not check that the string is well-formed XML.
        Dim results() As Object = Me.Invoke("SaveNutritionAssessmentContact", New Object() {pNutritionAssessmentPackageXml, pModifyUserID})
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Function BeginSaveNutritionAssessmentContact(ByVal pNutritionAssessmentPackageXml As String, ByVal pModifyUserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Same two arguments and order as the blocking save. The modify-user string is sent as
        ' given.
        Return Me.BeginInvoke("SaveNutritionAssessmentContact", New Object() {pNutritionAssessmentPackageXml, pModifyUserID}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndSaveNutritionAssessmentContact(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' The save's result string or exception is available only after this End call; the Begin
        ' call alone reports nothing.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub SaveNutritionAssessmentContactAsync(ByVal pNutritionAssessmentPackageXml As String, ByVal pModifyUserID As String)
        ' Forwards with Nothing as userState, so concurrent saves cannot be matched to their
        ' completions.
        Me.SaveNutritionAssessmentContactAsync(pNutritionAssessmentPackageXml, pModifyUserID, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub SaveNutritionAssessmentContactAsync(ByVal pNutritionAssessmentPackageXml As String, ByVal pModifyUserID As String, ByVal userState As Object)
        If (Me.SaveNutritionAssessmentContactOperationCompleted Is Nothing) Then
            Me.SaveNutritionAssessmentContactOperationCompleted = AddressOf Me.OnSaveNutritionAssessmentContactOperationCompleted
        End If
        ' Completion is routed through OnSaveNutritionAssessmentContactOperationCompleted, which
        ' raises SaveNutritionAssessmentContactCompleted only when handlers exist.
        Me.InvokeAsync("SaveNutritionAssessmentContact", New Object() {pNutritionAssessmentPackageXml, pModifyUserID}, Me.SaveNutritionAssessmentContactOperationCompleted, userState)
    End Sub
    
    Private Sub OnSaveNutritionAssessmentContactOperationCompleted(ByVal arg As Object)
        If (Not (Me.SaveNutritionAssessmentContactCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent SaveNutritionAssessmentContactCompleted(Me, New SaveNutritionAssessmentContactCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetNutritionAssessmentContacts", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
     CompressionSoapExtension()>  _
    Public Function GetNutritionAssessmentContacts(ByVal pStateWicID As String, ByVal pCertStartDate As Date, ByVal pContactDate As Date) As String
        ' pCertStartDate and pContactDate are both Date values. Swapping them compiles without
        ' complaint, so callers must keep this order: certification start first, contact date
        ' second.
        Dim results() As Object = Me.Invoke("GetNutritionAssessmentContacts", New Object() {pStateWicID, pCertStartDate, pContactDate})
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Function BeginGetNutritionAssessmentContacts(ByVal pStateWicID As String, ByVal pCertStartDate As Date, ByVal pContactDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Same three arguments in the same order as the blocking GetNutritionAssessmentContacts.
        Return Me.BeginInvoke("GetNutritionAssessmentContacts", New Object() {pStateWicID, pCertStartDate, pContactDate}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndGetNutritionAssessmentContacts(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' The contacts come back as one string in the first results slot. The proxy does not parse
        ' them.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub GetNutritionAssessmentContactsAsync(ByVal pStateWicID As String, ByVal pCertStartDate As Date, ByVal pContactDate As Date)
        ' Forwards with Nothing as userState.
        Me.GetNutritionAssessmentContactsAsync(pStateWicID, pCertStartDate, pContactDate, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub GetNutritionAssessmentContactsAsync(ByVal pStateWicID As String, ByVal pCertStartDate As Date, ByVal pContactDate As Date, ByVal userState As Object)
        If (Me.GetNutritionAssessmentContactsOperationCompleted Is Nothing) Then
            Me.GetNutritionAssessmentContactsOperationCompleted = AddressOf Me.OnGetNutritionAssessmentContactsOperationCompleted
        End If
        ' Background request; the contacts string or error reaches
        ' GetNutritionAssessmentContactsCompleted through the handler below.
        Me.InvokeAsync("GetNutritionAssessmentContacts", New Object() {pStateWicID, pCertStartDate, pContactDate}, Me.GetNutritionAssessmentContactsOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetNutritionAssessmentContactsOperationCompleted(ByVal arg As Object)
        ' Same listener check as the other handlers; without subscribers the completion is
        ' ignored.
        If (Not (Me.GetNutritionAssessmentContactsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetNutritionAssessmentContactsCompleted(Me, New GetNutritionAssessmentContactsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetNutritionAssessmentExists", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
     CompressionSoapExtension()>  _
    Public Function GetNutritionAssessmentExists(ByVal pStateWicID As String, ByVal pCertStartDate As Date, ByVal pContactDate As Date) As String
        ' Takes the same argument list as GetNutritionAssessmentContacts, but the answer arrives
        ' as a string rather than a Boolean, so the caller has to interpret its text.
        Dim results() As Object = Me.Invoke("GetNutritionAssessmentExists", New Object() {pStateWicID, pCertStartDate, pContactDate})
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Function BeginGetNutritionAssessmentExists(ByVal pStateWicID As String, ByVal pCertStartDate As Date, ByVal pContactDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Begin form of the existence check, sharing the blocking method's name and argument
        ' order.
        Return Me.BeginInvoke("GetNutritionAssessmentExists", New Object() {pStateWicID, pCertStartDate, pContactDate}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndGetNutritionAssessmentExists(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' A Nothing reply becomes a Nothing string here, which is distinct from any textual yes or
        ' no the service might send.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub GetNutritionAssessmentExistsAsync(ByVal pStateWicID As String, ByVal pCertStartDate As Date, ByVal pContactDate As Date)
        ' Forwards with Nothing as userState, so completions of this check cannot be matched to a
        ' particular call.
        Me.GetNutritionAssessmentExistsAsync(pStateWicID, pCertStartDate, pContactDate, Nothing)
    End Sub
    
End Class

End Namespace
