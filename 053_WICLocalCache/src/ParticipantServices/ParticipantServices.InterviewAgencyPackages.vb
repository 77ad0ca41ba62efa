' Client-side SOAP proxy calls for interview agency packages, material IDs in use and nutrition
' assessment contacts, each exposed in three forms that share the base protocol's URL, credentials
' and timeout settings. The blocking form hands the arguments to Invoke and returns the single
' string the server sends back. The Begin/End pair wraps BeginInvoke and EndInvoke, so End must be
' given the IAsyncResult its own Begin returned. The ...Async overloads call InvokeAsync with a
' callback delegate created once per operation and kept in a field. That callback then raises the
' matching ...Completed event, so handlers must be attached before the call to see its outcome.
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
        ''' Completion callback for the CreateChildOrWoman async call; unlike the others here it
        ''' forwards no results array, so handlers get only error, cancellation and user state.
        ''' </summary>
        Private Sub OnCreateChildOrWomanOperationCompleted(ByVal arg As Object)
            ' The ...Event field is the hidden delegate VB keeps behind the event; when no handler
            ' is attached this skips the cast and the args allocation entirely.
            If (Not (Me.CreateChildOrWomanCompletedEvent) Is Nothing) Then
                ' InvokeAsync always passes an InvokeCompletedEventArgs to its callback, so this
                ' cast matches what the base class supplies.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Plain AsyncCompletedEventArgs is used, so a handler checks Error and Cancelled
                ' but has no Result to read.
                RaiseEvent CreateChildOrWomanCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetInterviewAgencyPackageEditPoint"& _ 
            "", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetInterviewAgencyPackageEditPoint(ByVal pAgencyID As String, ByVal pInterviewType As String) As String
            ' Invoke finds the SOAP action and namespaces by this method name through the
            ' attribute above; the array order must match the declared parameter order, because
            ' the values are serialized positionally into the wrapped request element. A SOAP
            ' fault from the server surfaces here as an exception instead of a return value.
            Dim results() As Object = Me.Invoke("GetInterviewAgencyPackageEditPoint", New Object() {pAgencyID, pInterviewType})
            ' results(0) holds the operation's only return value; with Option Strict Off the CType
            ' still yields Nothing if the response carries no value.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetInterviewAgencyPackageEditPoint(ByVal pAgencyID As String, ByVal pInterviewType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking; the callback and asyncState are carried on
            ' the returned IAsyncResult.
            Return Me.BeginInvoke("GetInterviewAgencyPackageEditPoint", New Object() {pAgencyID, pInterviewType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetInterviewAgencyPackageEditPoint(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits for the call started by the Begin method if it has not finished, and
            ' rethrows any fault or transport error that occurred.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The unwrapping is the same as in the blocking version, so both forms return the same
            ' string for the same response.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetInterviewAgencyPackageEditPointAsync(ByVal pAgencyID As String, ByVal pInterviewType As String)
            ' Convenience overload passing Nothing as the user state, so completion handlers
            ' cannot tell overlapping calls of this operation apart.
            Me.GetInterviewAgencyPackageEditPointAsync(pAgencyID, pInterviewType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetInterviewAgencyPackageEditPointAsync(ByVal pAgencyID As String, ByVal pInterviewType As String, ByVal userState As Object)
            ' The callback delegate is built on first use and then reused by every later call of
            ' this operation on this proxy instance.
            If (Me.GetInterviewAgencyPackageEditPointOperationCompleted Is Nothing) Then
                Me.GetInterviewAgencyPackageEditPointOperationCompleted = AddressOf Me.OnGetInterviewAgencyPackageEditPointOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context, so the callback, and
            ' therefore the Completed event, runs back on that context, for example the UI thread
            ' that started the call.
            Me.InvokeAsync("GetInterviewAgencyPackageEditPoint", New Object() {pAgencyID, pInterviewType}, Me.GetInterviewAgencyPackageEditPointOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Translates the generic completion arguments into the typed event for the edit-point
        ''' lookup.
        ''' </summary>
        Private Sub OnGetInterviewAgencyPackageEditPointOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInterviewAgencyPackageEditPointCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw results array is handed to the typed event args, which is where handlers
                ' get the returned string; on error or cancellation that array should not be
                ' relied on.
                RaiseEvent GetInterviewAgencyPackageEditPointCompleted(Me, New GetInterviewAgencyPackageEditPointCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetInterviewAgencyPackageData", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetInterviewAgencyPackageData(ByVal pInterviewAgencyIDs As String, ByVal pAgencyIDs As String, ByVal pWicStatusIDs As String, ByVal pAgeCategoryIDs As String, ByVal pBreastfeedingAmountIDs As String, ByVal pInterviewIDs As String, ByVal pInterviewTypes As String, ByVal pQuestionIDs As String, ByVal pQuestionTypes As String, ByVal pQuestionName As String, ByVal pQuestionText As String, ByVal pQuestionEffectiveBefore As Date, ByVal pQuestionEffectiveAfter As Date, ByVal pQuestionEndsBefore As Date, ByVal pQuestionEndsAfter As Date, ByVal pAnswerIDs As String, ByVal pAnswerTypes As String, ByVal pAnswerText As String) As String
            ' Eighteen filter values are sent in this exact order. The four Date parameters are
            ' value types, so a caller cannot omit them: passing Nothing gives Date.MinValue (1
            ' January 0001), and that value is serialized and sent like any other date.
            Dim results() As Object = Me.Invoke("GetInterviewAgencyPackageData", New Object() {pInterviewAgencyIDs, pAgencyIDs, pWicStatusIDs, pAgeCategoryIDs, pBreastfeedingAmountIDs, pInterviewIDs, pInterviewTypes, pQuestionIDs, pQuestionTypes, pQuestionName, pQuestionText, pQuestionEffectiveBefore, pQuestionEffectiveAfter, pQuestionEndsBefore, pQuestionEndsAfter, pAnswerIDs, pAnswerTypes, pAnswerText})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetInterviewAgencyPackageData(ByVal pInterviewAgencyIDs As String, ByVal pAgencyIDs As String, ByVal pWicStatusIDs As String, ByVal pAgeCategoryIDs As String, ByVal pBreastfeedingAmountIDs As String, ByVal pInterviewIDs As String, ByVal pInterviewTypes As String, ByVal pQuestionIDs As String, ByVal pQuestionTypes As String, ByVal pQuestionName As String, ByVal pQuestionText As String, ByVal pQuestionEffectiveBefore As Date, ByVal pQuestionEffectiveAfter As Date, ByVal pQuestionEndsBefore As Date, ByVal pQuestionEndsAfter As Date, ByVal pAnswerIDs As String, ByVal pAnswerTypes As String, ByVal pAnswerText As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument array here must stay identical in order to the blocking version's; a
            ' reordering in only one of them would send different filters depending on which form
            ' is called.
            Return Me.BeginInvoke("GetInterviewAgencyPackageData", New Object() {pInterviewAgencyIDs, pAgencyIDs, pWicStatusIDs, pAgeCategoryIDs, pBreastfeedingAmountIDs, pInterviewIDs, pInterviewTypes, pQuestionIDs, pQuestionTypes, pQuestionName, pQuestionText, pQuestionEffectiveBefore, pQuestionEffectiveAfter, pQuestionEndsBefore, pQuestionEndsAfter, pAnswerIDs, pAnswerTypes, pAnswerText}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetInterviewAgencyPackageData(ByVal asyncResult As System.IAsyncResult) As String
            ' Paired only with BeginGetInterviewAgencyPackageData; an IAsyncResult from another
            ' operation's Begin would not belong to this call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetInterviewAgencyPackageDataAsync(ByVal pInterviewAgencyIDs As String, ByVal pAgencyIDs As String, ByVal pWicStatusIDs As String, ByVal pAgeCategoryIDs As String, ByVal pBreastfeedingAmountIDs As String, ByVal pInterviewIDs As String, ByVal pInterviewTypes As String, ByVal pQuestionIDs As String, ByVal pQuestionTypes As String, ByVal pQuestionName As String, ByVal pQuestionText As String, ByVal pQuestionEffectiveBefore As Date, ByVal pQuestionEffectiveAfter As Date, ByVal pQuestionEndsBefore As Date, ByVal pQuestionEndsAfter As Date, ByVal pAnswerIDs As String, ByVal pAnswerTypes As String, ByVal pAnswerText As String)
            ' Forwards every filter unchanged with a Nothing user state.
            Me.GetInterviewAgencyPackageDataAsync(pInterviewAgencyIDs, pAgencyIDs, pWicStatusIDs, pAgeCategoryIDs, pBreastfeedingAmountIDs, pInterviewIDs, pInterviewTypes, pQuestionIDs, pQuestionTypes, pQuestionName, pQuestionText, pQuestionEffectiveBefore, pQuestionEffectiveAfter, pQuestionEndsBefore, pQuestionEndsAfter, pAnswerIDs, pAnswerTypes, pAnswerText, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetInterviewAgencyPackageDataAsync(ByVal pInterviewAgencyIDs As String, ByVal pAgencyIDs As String, ByVal pWicStatusIDs As String, ByVal pAgeCategoryIDs As String, ByVal pBreastfeedingAmountIDs As String, ByVal pInterviewIDs As String, ByVal pInterviewTypes As String, ByVal pQuestionIDs As String, ByVal pQuestionTypes As String, ByVal pQuestionName As String, ByVal pQuestionText As String, ByVal pQuestionEffectiveBefore As Date, ByVal pQuestionEffectiveAfter As Date, ByVal pQuestionEndsBefore As Date, ByVal pQuestionEndsAfter As Date, ByVal pAnswerIDs As String, ByVal pAnswerTypes As String, ByVal pAnswerText As String, ByVal userState As Object)
            ' Same lazy one-time setup of the callback as the other operations, kept in this
            ' operation's own field so completions of different operations never share a delegate.
            If (Me.GetInterviewAgencyPackageDataOperationCompleted Is Nothing) Then
                Me.GetInterviewAgencyPackageDataOperationCompleted = AddressOf Me.OnGetInterviewAgencyPackageDataOperationCompleted
            End If
            ' The third array element passed to InvokeAsync is the callback field just ensured
            ' above, so the event below fires when this request ends.
            Me.InvokeAsync("GetInterviewAgencyPackageData", New Object() {pInterviewAgencyIDs, pAgencyIDs, pWicStatusIDs, pAgeCategoryIDs, pBreastfeedingAmountIDs, pInterviewIDs, pInterviewTypes, pQuestionIDs, pQuestionTypes, pQuestionName, pQuestionText, pQuestionEffectiveBefore, pQuestionEffectiveAfter, pQuestionEndsBefore, pQuestionEndsAfter, pAnswerIDs, pAnswerTypes, pAnswerText}, Me.GetInterviewAgencyPackageDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetInterviewAgencyPackageDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInterviewAgencyPackageDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised on the captured context with the server's string in the results array.
                RaiseEvent GetInterviewAgencyPackageDataCompleted(Me, New GetInterviewAgencyPackageDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveInterviewAgencyPackageData"& _ 
            "", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveInterviewAgencyPackageData(ByVal pInterviewAgencyPackageXml As String, ByVal pModifyUserId As String) As String
            ' The package goes over the wire as one XML string parameter, so the proxy does no
            ' validation of its contents; the user ID is sent beside it as a separate string.
            Dim results() As Object = Me.Invoke("SaveInterviewAgencyPackageData", New Object() {pInterviewAgencyPackageXml, pModifyUserId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveInterviewAgencyPackageData(ByVal pInterviewAgencyPackageXml As String, ByVal pModifyUserId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous start of the save; the request is not complete until the matching End
            ' call returns.
            Return Me.BeginInvoke("SaveInterviewAgencyPackageData", New Object() {pInterviewAgencyPackageXml, pModifyUserId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveInterviewAgencyPackageData(ByVal asyncResult As System.IAsyncResult) As String
            ' Any server-side failure during the save is raised here, not at the Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveInterviewAgencyPackageDataAsync(ByVal pInterviewAgencyPackageXml As String, ByVal pModifyUserId As String)
            ' Passes Nothing as user state; CancelAsync keys on the user state, so a save started
            ' this way can only be cancelled through that same Nothing value.
            Me.SaveInterviewAgencyPackageDataAsync(pInterviewAgencyPackageXml, pModifyUserId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveInterviewAgencyPackageDataAsync(ByVal pInterviewAgencyPackageXml As String, ByVal pModifyUserId As String, ByVal userState As Object)
            ' The callback field for the save is created once and shared by every asynchronous
            ' save from this proxy.
            If (Me.SaveInterviewAgencyPackageDataOperationCompleted Is Nothing) Then
                Me.SaveInterviewAgencyPackageDataOperationCompleted = AddressOf Me.OnSaveInterviewAgencyPackageDataOperationCompleted
            End If
            ' The XML and user ID travel in the same order as in the blocking save.
            Me.InvokeAsync("SaveInterviewAgencyPackageData", New Object() {pInterviewAgencyPackageXml, pModifyUserId}, Me.SaveInterviewAgencyPackageDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveInterviewAgencyPackageDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveInterviewAgencyPackageDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive the save's returned string through the typed args built from
                ' invokeArgs.Results.
                RaiseEvent SaveInterviewAgencyPackageDataCompleted(Me, New SaveInterviewAgencyPackageDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveInterviewAgencyPackageEditPoin"& _ 
            "t", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveInterviewAgencyPackageEditPoint(ByVal pAgencyID As String, ByVal pInterviewType As String, ByVal pModifyUserID As String, ByVal pModifyDate As Date, ByVal pEditData As String) As String
            ' Five values in fixed order; the modification date is whatever the caller supplies,
            ' sent as a serialized Date, not generated by this proxy.
            Dim results() As Object = Me.Invoke("SaveInterviewAgencyPackageEditPoint", New Object() {pAgencyID, pInterviewType, pModifyUserID, pModifyDate, pEditData})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveInterviewAgencyPackageEditPoint(ByVal pAgencyID As String, ByVal pInterviewType As String, ByVal pModifyUserID As String, ByVal pModifyDate As Date, ByVal pEditData As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same five arguments in the same order as the blocking call, plus callback and state
            ' for the IAsyncResult pattern.
            Return Me.BeginInvoke("SaveInterviewAgencyPackageEditPoint", New Object() {pAgencyID, pInterviewType, pModifyUserID, pModifyDate, pEditData}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveInterviewAgencyPackageEditPoint(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the edit-point save finishes if it is still running, then returns its
            ' string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveInterviewAgencyPackageEditPointAsync(ByVal pAgencyID As String, ByVal pInterviewType As String, ByVal pModifyUserID As String, ByVal pModifyDate As Date, ByVal pEditData As String)
            ' User state defaults to Nothing for this save as well.
            Me.SaveInterviewAgencyPackageEditPointAsync(pAgencyID, pInterviewType, pModifyUserID, pModifyDate, pEditData, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveInterviewAgencyPackageEditPointAsync(ByVal pAgencyID As String, ByVal pInterviewType As String, ByVal pModifyUserID As String, ByVal pModifyDate As Date, ByVal pEditData As String, ByVal userState As Object)
            If (Me.SaveInterviewAgencyPackageEditPointOperationCompleted Is Nothing) Then
                Me.SaveInterviewAgencyPackageEditPointOperationCompleted = AddressOf Me.OnSaveInterviewAgencyPackageEditPointOperationCompleted
            End If
            ' The completion for this request is routed through the field set just above.
            Me.InvokeAsync("SaveInterviewAgencyPackageEditPoint", New Object() {pAgencyID, pInterviewType, pModifyUserID, pModifyDate, pEditData}, Me.SaveInterviewAgencyPackageEditPointOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveInterviewAgencyPackageEditPointOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveInterviewAgencyPackageEditPointCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the typed edit-point-save event only when at least one handler is
                ' attached.
                RaiseEvent SaveInterviewAgencyPackageEditPointCompleted(Me, New SaveInterviewAgencyPackageEditPointCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetNextInterviewAgencyValue", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetNextInterviewAgencyValue(ByVal pTableName As String, ByVal pMachineID As String) As String
            ' The table name and machine ID are passed as plain strings; the returned value is a
            ' string and any parsing is left to the caller.
            Dim results() As Object = Me.Invoke("GetNextInterviewAgencyValue", New Object() {pTableName, pMachineID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetNextInterviewAgencyValue(ByVal pTableName As String, ByVal pMachineID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking version of the same lookup, with the same two arguments.
            Return Me.BeginInvoke("GetNextInterviewAgencyValue", New Object() {pTableName, pMachineID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetNextInterviewAgencyValue(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetNextInterviewAgencyValueAsync(ByVal pTableName As String, ByVal pMachineID As String)
            ' Nothing user state, so concurrent lookups for different tables cannot be told apart
            ' in the Completed handler.
            Me.GetNextInterviewAgencyValueAsync(pTableName, pMachineID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetNextInterviewAgencyValueAsync(ByVal pTableName As String, ByVal pMachineID As String, ByVal userState As Object)
            If (Me.GetNextInterviewAgencyValueOperationCompleted Is Nothing) Then
                Me.GetNextInterviewAgencyValueOperationCompleted = AddressOf Me.OnGetNextInterviewAgencyValueOperationCompleted
            End If
            ' Each call sends its own argument array, so overlapping lookups do not share argument
            ' data on the client side.
            Me.InvokeAsync("GetNextInterviewAgencyValue", New Object() {pTableName, pMachineID}, Me.GetNextInterviewAgencyValueOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetNextInterviewAgencyValueOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetNextInterviewAgencyValueCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The looked-up value reaches handlers inside the typed args, built from the
                ' results array.
                RaiseEvent GetNextInterviewAgencyValueCompleted(Me, New GetNextInterviewAgencyValueCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetMaterialIDsInUse", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetMaterialIDsInUse() As String
            ' New Object(-1) {} is an empty array: VB gives the upper bound, so -1 means zero
            ' elements, matching an operation with no parameters.
            Dim results() As Object = Me.Invoke("GetMaterialIDsInUse", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMaterialIDsInUse(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The parameterless operation still needs the empty array so BeginInvoke sends a
            ' request element with no children.
            Return Me.BeginInvoke("GetMaterialIDsInUse", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMaterialIDsInUse(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the string the server sent for the material IDs query.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMaterialIDsInUseAsync()
            ' Delegates to the user-state overload with Nothing.
            Me.GetMaterialIDsInUseAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMaterialIDsInUseAsync(ByVal userState As Object)
            If (Me.GetMaterialIDsInUseOperationCompleted Is Nothing) Then
                Me.GetMaterialIDsInUseOperationCompleted = AddressOf Me.OnGetMaterialIDsInUseOperationCompleted
            End If
            ' The same empty argument array is passed here, with the lazily created completion
            ' callback.
            Me.InvokeAsync("GetMaterialIDsInUse", New Object(-1) {}, Me.GetMaterialIDsInUseOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMaterialIDsInUseOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMaterialIDsInUseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds the typed event args from the results so handlers can read the returned
                ' string.
                RaiseEvent GetMaterialIDsInUseCompleted(Me, New GetMaterialIDsInUseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteNutritionAssessmentContact"& _ 
            "", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function DeleteNutritionAssessmentContact(ByVal pStateWicID As String, ByVal pContactDate As Date) As String
            ' The contact is identified by the state WIC ID together with the contact date; the
            ' date is serialized with the precision and kind of the Date value the caller passes.
            Dim results() As Object = Me.Invoke("DeleteNutritionAssessmentContact", New Object() {pStateWicID, pContactDate})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteNutritionAssessmentContact(ByVal pStateWicID As String, ByVal pContactDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the delete without blocking; the result string is obtained only from the End
            ' method.
            Return Me.BeginInvoke("DeleteNutritionAssessmentContact", New Object() {pStateWicID, pContactDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteNutritionAssessmentContact(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteNutritionAssessmentContactAsync(ByVal pStateWicID As String, ByVal pContactDate As Date)
            ' Calls the full overload with Nothing as the user state.
            Me.DeleteNutritionAssessmentContactAsync(pStateWicID, pContactDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteNutritionAssessmentContactAsync(ByVal pStateWicID As String, ByVal pContactDate As Date, ByVal userState As Object)
            If (Me.DeleteNutritionAssessmentContactOperationCompleted Is Nothing) Then
                Me.DeleteNutritionAssessmentContactOperationCompleted = AddressOf Me.OnDeleteNutritionAssessmentContactOperationCompleted
            End If
            ' Both identifying values are sent in the same order as in the blocking delete.
            Me.InvokeAsync("DeleteNutritionAssessmentContact", New Object() {pStateWicID, pContactDate}, Me.DeleteNutritionAssessmentContactOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteNutritionAssessmentContactOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteNutritionAssessmentContactCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the delete-completed event with the server's returned string carried in
                ' the results.
                RaiseEvent DeleteNutritionAssessmentContactCompleted(Me, New DeleteNutritionAssessmentContactCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetNextNutritionAssessmentValue"& _ 
            "", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetNextNutritionAssessmentValue(ByVal pTableName As String) As String
            ' Only the table name is sent; the single string result comes back as results(0).
            Dim results() As Object = Me.Invoke("GetNextNutritionAssessmentValue", New Object() {pTableName})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetNextNutritionAssessmentValue(ByVal pTableName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of the next-value lookup; pair it with
            ' EndGetNextNutritionAssessmentValue.
            Return Me.BeginInvoke("GetNextNutritionAssessmentValue", New Object() {pTableName}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetNextNutritionAssessmentValue(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetNextNutritionAssessmentValueAsync(ByVal pTableName As String)
            ' Passes Nothing so the Completed event's UserState will be Nothing for this request.
            Me.GetNextNutritionAssessmentValueAsync(pTableName, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetNextNutritionAssessmentValueAsync(ByVal pTableName As String, ByVal userState As Object)
            If (Me.GetNextNutritionAssessmentValueOperationCompleted Is Nothing) Then
                Me.GetNextNutritionAssessmentValueOperationCompleted = AddressOf Me.OnGetNextNutritionAssessmentValueOperationCompleted
            End If
            ' The single-element argument array holds only the table name, mirroring the blocking
            ' call.
            Me.InvokeAsync("GetNextNutritionAssessmentValue", New Object() {pTableName}, Me.GetNextNutritionAssessmentValueOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetNextNutritionAssessmentValueOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetNextNutritionAssessmentValueCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive the next value through the typed args; the check above avoids
                ' building them when nobody listens.
                RaiseEvent GetNextNutritionAssessmentValueCompleted(Me, New GetNextNutritionAssessmentValueCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
