' Client-side SOAP calls that request participation reports and find, load and save
' duplicate-participant data on a remote web service, each returning the server's reply as one
' string. Every operation comes in three forms that all go through the inherited
' SoapHttpClientProtocol machinery: a blocking call through Invoke, a Begin/End pair through
' BeginInvoke and EndInvoke, and an event-based form through InvokeAsync that raises a
' per-operation Completed event. All three forms name the operation by the same string, which the
' base class matches to the synchronous method to read its SOAP action, namespaces, literal
' wrapped style and CompressionSoapExtension, so those attributes govern the asynchronous forms
' too. The only state kept on the instance is one lazily created completion delegate per
' operation, shared by every event-based call of that operation.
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
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetReportParticipationListDat"& _ 
            "a", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetReportParticipationListData(ByVal pParticipationCYM As String, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pReportBy As String, ByVal pExcelOutput As Boolean) As String
            ' Invoke serializes the argument array into the wrapped request element, posts it to
            ' the proxy's Url and blocks until the reply is parsed; a SOAP fault from the server
            ' surfaces here as a SoapException. The array must list the six values in exactly the
            ' declared parameter order, because the serializer pairs array slots with this
            ' method's parameters by position, not by name.
            Dim results() As Object = Me.Invoke("GetReportParticipationListData", New Object() {pParticipationCYM, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pReportBy, pExcelOutput})
            ' Invoke returns the return value first and any out parameters after it, so slot 0
            ' holds the report text; a reply with no value gives Nothing here rather than an
            ' exception.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetReportParticipationListData(ByVal pParticipationCYM As String, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pReportBy As String, ByVal pExcelOutput As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking; the IAsyncResult returned must later be
            ' passed to EndGetReportParticipationListData, which is where the reply or any error
            ' is obtained. callback runs when the request finishes, and asyncState rides along on
            ' the IAsyncResult for the caller's own use.
            Return Me.BeginInvoke("GetReportParticipationListData", New Object() {pParticipationCYM, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pReportBy, pExcelOutput}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetReportParticipationListData(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the request is still running and rethrows any error raised during
            ' it, so failures of a Begin call only become visible at this point.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetReportParticipationListDataAsync(ByVal pParticipationCYM As String, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pReportBy As String, ByVal pExcelOutput As Boolean)
            ' Passing Nothing as userState means Completed handlers get Nothing as UserState and
            ' cannot tell apart several calls of this kind that are in flight at once.
            Me.GetReportParticipationListDataAsync(pParticipationCYM, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pReportBy, pExcelOutput, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetReportParticipationListDataAsync(ByVal pParticipationCYM As String, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pReportBy As String, ByVal pExcelOutput As Boolean, ByVal userState As Object)
            ' The completion delegate is created on first use and kept in a field, so every later
            ' event-based call of this operation on the same instance reuses one callback.
            If (Me.GetReportParticipationListDataOperationCompleted Is Nothing) Then
                Me.GetReportParticipationListDataOperationCompleted = AddressOf Me.OnGetReportParticipationListDataOperationCompleted
            End If
            ' InvokeAsync returns at once; when the reply or an error arrives, the base class
            ' posts the delegate to the synchronization context that was current at this call,
            ' such as a UI thread, handing it an InvokeCompletedEventArgs. userState goes out with
            ' the request and comes back on that argument.
            Me.InvokeAsync("GetReportParticipationListData", New Object() {pParticipationCYM, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pReportBy, pExcelOutput}, Me.GetReportParticipationListDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges the base-class callback to the typed Completed event by passing the Results,
        ''' Error, Cancelled and UserState of the incoming InvokeCompletedEventArgs into
        ''' GetReportParticipationListDataCompletedEventArgs.
        ''' </summary>
        Private Sub OnGetReportParticipationListDataOperationCompleted(ByVal arg As Object)
            ' The event's hidden backing field is Nothing while no handler is attached; in that
            ' case the result, including any error, is dropped, since nothing would receive it.
            If (Not (Me.GetReportParticipationListDataCompletedEvent) Is Nothing) Then
                ' The cast relies on the argument being the InvokeCompletedEventArgs that
                ' InvokeAsync produces; any other object would throw InvalidCastException here.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event is raised whether the call succeeded, failed or was cancelled, so
                ' handlers must check Error and Cancelled on the event args before using the
                ' result.
                RaiseEvent GetReportParticipationListDataCompleted(Me, New GetReportParticipationListDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetParticipationVsEnrollmentRep"& _ 
            "ort", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetParticipationVsEnrollmentReport(ByVal pParticipationCYM As String, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pReportBy As String, ByVal pExcelOutput As Boolean) As String
            ' Same six parameters in the same order as GetReportParticipationListData; only the
            ' operation name differs, and that string selects both the server operation and the
            ' SOAP action on this method's attribute.
            Dim results() As Object = Me.Invoke("GetParticipationVsEnrollmentReport", New Object() {pParticipationCYM, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pReportBy, pExcelOutput})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetParticipationVsEnrollmentReport(ByVal pParticipationCYM As String, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pReportBy As String, ByVal pExcelOutput As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The name passed here must match the synchronous method's name exactly, otherwise the
            ' base class cannot find the SOAP metadata and the call fails before anything is sent.
            Return Me.BeginInvoke("GetParticipationVsEnrollmentReport", New Object() {pParticipationCYM, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pReportBy, pExcelOutput}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetParticipationVsEnrollmentReport(ByVal asyncResult As System.IAsyncResult) As String
            ' Expects the IAsyncResult returned by BeginGetParticipationVsEnrollmentReport; the
            ' caller is responsible for pairing each Begin with the matching End.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetParticipationVsEnrollmentReportAsync(ByVal pParticipationCYM As String, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pReportBy As String, ByVal pExcelOutput As Boolean)
            ' Forwards to the overload below with Nothing as userState, so both overloads share
            ' the one completion delegate stored for this operation.
            Me.GetParticipationVsEnrollmentReportAsync(pParticipationCYM, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pReportBy, pExcelOutput, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetParticipationVsEnrollmentReportAsync(ByVal pParticipationCYM As String, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pReportBy As String, ByVal pExcelOutput As Boolean, ByVal userState As Object)
            ' Each operation keeps its own completion delegate field, so the callback for this
            ' report never dispatches to another operation's Completed event.
            If (Me.GetParticipationVsEnrollmentReportOperationCompleted Is Nothing) Then
                Me.GetParticipationVsEnrollmentReportOperationCompleted = AddressOf Me.OnGetParticipationVsEnrollmentReportOperationCompleted
            End If
            ' The argument array repeats the synchronous call's order; reordering it here alone
            ' would send values under the wrong element names.
            Me.InvokeAsync("GetParticipationVsEnrollmentReport", New Object() {pParticipationCYM, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pReportBy, pExcelOutput}, Me.GetParticipationVsEnrollmentReportOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetParticipationVsEnrollmentReportOperationCompleted(ByVal arg As Object)
            ' With no handler attached, a finished call, even a failed one, ends here without any
            ' notice.
            If (Not (Me.GetParticipationVsEnrollmentReportCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is passed to the typed args as received, so slot 0 is the returned
                ' string, exactly as in the synchronous form.
                RaiseEvent GetParticipationVsEnrollmentReportCompleted(Me, New GetParticipationVsEnrollmentReportCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetWicParticipationPerFNS798", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetWicParticipationPerFNS798(ByVal pParticipationCYM As String, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pReportBy As String, ByVal pExcelOutput As Boolean) As String
            ' A third report operation with the identical six-argument signature; pReportBy goes
            ' out as text and pExcelOutput as an xs:boolean element, and whatever the server
            ' renders comes back as one string.
            Dim results() As Object = Me.Invoke("GetWicParticipationPerFNS798", New Object() {pParticipationCYM, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pReportBy, pExcelOutput})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetWicParticipationPerFNS798(ByVal pParticipationCYM As String, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pReportBy As String, ByVal pExcelOutput As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of the same request; asyncState is not sent to the server and only
            ' returns on the IAsyncResult.
            Return Me.BeginInvoke("GetWicParticipationPerFNS798", New Object() {pParticipationCYM, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pReportBy, pExcelOutput}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetWicParticipationPerFNS798(ByVal asyncResult As System.IAsyncResult) As String
            ' Errors from the request started by BeginGetWicParticipationPerFNS798 are rethrown
            ' here, not when the Begin call returns.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetWicParticipationPerFNS798Async(ByVal pParticipationCYM As String, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pReportBy As String, ByVal pExcelOutput As Boolean)
            ' No userState, so this call gets Nothing as its token when it completes.
            Me.GetWicParticipationPerFNS798Async(pParticipationCYM, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pReportBy, pExcelOutput, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetWicParticipationPerFNS798Async(ByVal pParticipationCYM As String, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pReportBy As String, ByVal pExcelOutput As Boolean, ByVal userState As Object)
            ' Lazily bound the same way as the other operations: created once per instance, then
            ' reused.
            If (Me.GetWicParticipationPerFNS798OperationCompleted Is Nothing) Then
                Me.GetWicParticipationPerFNS798OperationCompleted = AddressOf Me.OnGetWicParticipationPerFNS798OperationCompleted
            End If
            ' Returns before the server replies; the result arrives only through
            ' GetWicParticipationPerFNS798Completed.
            Me.InvokeAsync("GetWicParticipationPerFNS798", New Object() {pParticipationCYM, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pReportBy, pExcelOutput}, Me.GetWicParticipationPerFNS798OperationCompleted, userState)
        End Sub
        
        Private Sub OnGetWicParticipationPerFNS798OperationCompleted(ByVal arg As Object)
            ' Skips building the event args when no handler is attached.
            If (Not (Me.GetWicParticipationPerFNS798CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState handed back here is the same object the caller passed to the Async
                ' overload, which lets one handler match replies to requests.
                RaiseEvent GetWicParticipationPerFNS798Completed(Me, New GetWicParticipationPerFNS798CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveBfHistoryEntries", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveBfHistoryEntries(ByVal bfHistoryEntryXml As String) As String
            ' Sends one string that carries XML; it travels as text inside the request element, so
            ' the serializer escapes its markup rather than embedding it as child nodes, and the
            ' server's reply string is returned as received.
            Dim results() As Object = Me.Invoke("SaveBfHistoryEntries", New Object() {bfHistoryEntryXml})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveBfHistoryEntries(ByVal bfHistoryEntryXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form; bfHistoryEntryXml is the only payload, wrapped in a one-element array.
            Return Me.BeginInvoke("SaveBfHistoryEntries", New Object() {bfHistoryEntryXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveBfHistoryEntries(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the save request completes and rethrows any failure raised by it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveBfHistoryEntriesAsync(ByVal bfHistoryEntryXml As String)
            ' Nothing as userState; handlers cannot tell which save finished when several are
            ' outstanding.
            Me.SaveBfHistoryEntriesAsync(bfHistoryEntryXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveBfHistoryEntriesAsync(ByVal bfHistoryEntryXml As String, ByVal userState As Object)
            ' Delegate created on first use and reused by every later save made through the
            ' event-based form.
            If (Me.SaveBfHistoryEntriesOperationCompleted Is Nothing) Then
                Me.SaveBfHistoryEntriesOperationCompleted = AddressOf Me.OnSaveBfHistoryEntriesOperationCompleted
            End If
            ' The save result reaches the caller only through SaveBfHistoryEntriesCompleted;
            ' without a handler it is discarded.
            Me.InvokeAsync("SaveBfHistoryEntries", New Object() {bfHistoryEntryXml}, Me.SaveBfHistoryEntriesOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveBfHistoryEntriesOperationCompleted(ByVal arg As Object)
            ' No subscribers means the outcome of the save, including an error, is ignored.
            If (Not (Me.SaveBfHistoryEntriesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveBfHistoryEntriesCompleted(Me, New SaveBfHistoryEntriesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetDuplicatePartCriteria", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDuplicatePartCriteria() As String
            ' New Object(-1) {} declares an array with upper bound -1, which is 0 elements,
            ' matching an operation with no parameters; the wrapped request element is sent empty.
            Dim results() As Object = Me.Invoke("GetDuplicatePartCriteria", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetDuplicatePartCriteria(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same zero-length array is used for the Begin form, since the operation takes
            ' nothing besides callback and asyncState.
            Return Me.BeginInvoke("GetDuplicatePartCriteria", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetDuplicatePartCriteria(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Slot 0 is the criteria string returned by the server.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetDuplicatePartCriteriaAsync()
            ' With no arguments at all, userState is the only thing the caller could vary, and
            ' this overload sets it to Nothing.
            Me.GetDuplicatePartCriteriaAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetDuplicatePartCriteriaAsync(ByVal userState As Object)
            ' Same lazy binding: one delegate for GetDuplicatePartCriteria per proxy instance.
            If (Me.GetDuplicatePartCriteriaOperationCompleted Is Nothing) Then
                Me.GetDuplicatePartCriteriaOperationCompleted = AddressOf Me.OnGetDuplicatePartCriteriaOperationCompleted
            End If
            ' Zero-length argument array again, as in the synchronous call.
            Me.InvokeAsync("GetDuplicatePartCriteria", New Object(-1) {}, Me.GetDuplicatePartCriteriaOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDuplicatePartCriteriaOperationCompleted(ByVal arg As Object)
            ' Nothing is raised when no handler has subscribed to
            ' GetDuplicatePartCriteriaCompleted.
            If (Not (Me.GetDuplicatePartCriteriaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDuplicatePartCriteriaCompleted(Me, New GetDuplicatePartCriteriaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetDuplicateParticipantData", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDuplicateParticipantData(ByVal stateWicIDs As String) As String
            ' stateWicIDs is a single string, so any list of identifiers must already be combined
            ' into one value by the caller; this method neither splits nor checks it.
            Dim results() As Object = Me.Invoke("GetDuplicateParticipantData", New Object() {stateWicIDs})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetDuplicateParticipantData(ByVal stateWicIDs As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form carrying the same one-element argument array.
            Return Me.BeginInvoke("GetDuplicateParticipantData", New Object() {stateWicIDs}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetDuplicateParticipantData(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for and unpacks the reply started by BeginGetDuplicateParticipantData.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetDuplicateParticipantDataAsync(ByVal stateWicIDs As String)
            ' Sends with Nothing as userState.
            Me.GetDuplicateParticipantDataAsync(stateWicIDs, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetDuplicateParticipantDataAsync(ByVal stateWicIDs As String, ByVal userState As Object)
            ' Delegate created on first event-based call and kept for later ones.
            If (Me.GetDuplicateParticipantDataOperationCompleted Is Nothing) Then
                Me.GetDuplicateParticipantDataOperationCompleted = AddressOf Me.OnGetDuplicateParticipantDataOperationCompleted
            End If
            ' Returns immediately; data arrives through GetDuplicateParticipantDataCompleted.
            Me.InvokeAsync("GetDuplicateParticipantData", New Object() {stateWicIDs}, Me.GetDuplicateParticipantDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDuplicateParticipantDataOperationCompleted(ByVal arg As Object)
            ' With no subscribers, the loaded data is discarded.
            If (Not (Me.GetDuplicateParticipantDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDuplicateParticipantDataCompleted(Me, New GetDuplicateParticipantDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveDuplicateParticipants", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveDuplicateParticipants(ByVal xmlToSave As String) As String
            ' xmlToSave is sent as escaped text inside the request, like the other XML-carrying
            ' strings; the server's reply string is returned as received, whatever it reports.
            Dim results() As Object = Me.Invoke("SaveDuplicateParticipants", New Object() {xmlToSave})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveDuplicateParticipants(ByVal xmlToSave As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of the save; any failure appears only when EndSaveDuplicateParticipants
            ' is called.
            Return Me.BeginInvoke("SaveDuplicateParticipants", New Object() {xmlToSave}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveDuplicateParticipants(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the save finishes.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveDuplicateParticipantsAsync(ByVal xmlToSave As String)
            ' Passes Nothing as userState.
            Me.SaveDuplicateParticipantsAsync(xmlToSave, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveDuplicateParticipantsAsync(ByVal xmlToSave As String, ByVal userState As Object)
            ' One reusable completion delegate per instance for this save operation.
            If (Me.SaveDuplicateParticipantsOperationCompleted Is Nothing) Then
                Me.SaveDuplicateParticipantsOperationCompleted = AddressOf Me.OnSaveDuplicateParticipantsOperationCompleted
            End If
            ' The outcome is delivered only through SaveDuplicateParticipantsCompleted.
            Me.InvokeAsync("SaveDuplicateParticipants", New Object() {xmlToSave}, Me.SaveDuplicateParticipantsOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveDuplicateParticipantsOperationCompleted(ByVal arg As Object)
            ' No handler means a failed save goes unreported.
            If (Not (Me.SaveDuplicateParticipantsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveDuplicateParticipantsCompleted(Me, New SaveDuplicateParticipantsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveDuplicatePartCriteria", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveDuplicatePartCriteria(ByVal sXML As String) As String
            ' sXML is the only parameter and is escaped as text in the request element; the server
            ' decides how it is read.
            Dim results() As Object = Me.Invoke("SaveDuplicatePartCriteria", New Object() {sXML})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveDuplicatePartCriteria(ByVal sXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the same one-element argument array.
            Return Me.BeginInvoke("SaveDuplicatePartCriteria", New Object() {sXML}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveDuplicatePartCriteria(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any error from the request begun by BeginSaveDuplicatePartCriteria.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveDuplicatePartCriteriaAsync(ByVal sXML As String)
            ' Nothing as userState.
            Me.SaveDuplicatePartCriteriaAsync(sXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveDuplicatePartCriteriaAsync(ByVal sXML As String, ByVal userState As Object)
            ' Delegate bound on first use and reused afterwards.
            If (Me.SaveDuplicatePartCriteriaOperationCompleted Is Nothing) Then
                Me.SaveDuplicatePartCriteriaOperationCompleted = AddressOf Me.OnSaveDuplicatePartCriteriaOperationCompleted
            End If
            ' Returns at once; the server's reply string is only available in the Completed event.
            Me.InvokeAsync("SaveDuplicatePartCriteria", New Object() {sXML}, Me.SaveDuplicatePartCriteriaOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveDuplicatePartCriteriaOperationCompleted(ByVal arg As Object)
            ' Without subscribers the result is dropped.
            If (Not (Me.SaveDuplicatePartCriteriaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveDuplicatePartCriteriaCompleted(Me, New SaveDuplicatePartCriteriaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/FindDuplicateParticipants", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FindDuplicateParticipants() As String
            ' Takes no parameters, so it sends a zero-length argument array and the wrapped
            ' request element is empty; the server's reply string is returned.
            Dim results() As Object = Me.Invoke("FindDuplicateParticipants", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginFindDuplicateParticipants(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form; callback and asyncState are local only and are not sent.
            Return Me.BeginInvoke("FindDuplicateParticipants", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndFindDuplicateParticipants(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the search finishes and returns slot 0 of the reply.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub FindDuplicateParticipantsAsync()
            ' Forwards with Nothing as userState.
            Me.FindDuplicateParticipantsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub FindDuplicateParticipantsAsync(ByVal userState As Object)
            ' Lazily created delegate shared by all event-based searches on this instance.
            If (Me.FindDuplicateParticipantsOperationCompleted Is Nothing) Then
                Me.FindDuplicateParticipantsOperationCompleted = AddressOf Me.OnFindDuplicateParticipantsOperationCompleted
            End If
            ' Zero-length argument array, matching the synchronous call.
            Me.InvokeAsync("FindDuplicateParticipants", New Object(-1) {}, Me.FindDuplicateParticipantsOperationCompleted, userState)
        End Sub
        
        Private Sub OnFindDuplicateParticipantsOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when nobody listens.
            If (Not (Me.FindDuplicateParticipantsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FindDuplicateParticipantsCompleted(Me, New FindDuplicateParticipantsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetPotentialDuplicateParticipant"& _ 
            "s", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtension()>  _
        Public Function GetPotentialDuplicateParticipants(ByVal AgencyID As String, ByVal Count As Integer) As String
            ' AgencyID goes first and Count second; Count is an Integer boxed into the array and
            ' sent as an xs:int element. The attribute list puts CompressionSoapExtension after
            ' the SOAP method attribute, but attribute order has no effect, so the call behaves
            ' like the others.
            Dim results() As Object = Me.Invoke("GetPotentialDuplicateParticipants", New Object() {AgencyID, Count})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetPotentialDuplicateParticipants(ByVal AgencyID As String, ByVal Count As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form keeps the same argument order as the synchronous call.
            Return Me.BeginInvoke("GetPotentialDuplicateParticipants", New Object() {AgencyID, Count}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetPotentialDuplicateParticipants(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns slot 0 of the reply once the request begun by
            ' BeginGetPotentialDuplicateParticipants completes, rethrowing any error from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetPotentialDuplicateParticipantsAsync(ByVal AgencyID As String, ByVal Count As Integer)
            ' Forwards AgencyID and Count unchanged with Nothing as userState, so Completed
            ' handlers cannot tell apart concurrent calls made through this overload.
            Me.GetPotentialDuplicateParticipantsAsync(AgencyID, Count, Nothing)
        End Sub
        
    End Class
    
End Namespace
