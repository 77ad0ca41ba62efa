' Adds client-side calls for a group of SOAP operations to the partial ParticipantServices proxy,
' built on SoapHttpClientProtocol. Most operations come in four forms: a blocking call through
' Invoke, a Begin/End pair through BeginInvoke and EndInvoke, Async overloads through InvokeAsync,
' and a private completion handler that raises a typed Completed event. The Begin, End and Async
' forms of GetGetHouseholdMembersWithMidCertDueDateWithinPeriod are the only forms of it here.
' Each Async form lazily caches its completion delegate in a per-operation field of this proxy
' instance. Every End call must receive the IAsyncResult returned by its matching Begin call.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ParticipantServices
    
    Partial Public Class ParticipantServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Sends StateWicId as the operation's only argument and returns at once without waiting
        ''' for the response. The operation name string must match a method of this class that
        ''' carries the SOAP metadata, because BeginInvoke reads the action and namespaces from that
        ''' method. The callback runs when the call finishes, and the result is only available
        ''' through EndGetGetHouseholdMembersWithMidCertDueDateWithinPeriod.
        ''' </summary>
        Public Function BeginGetGetHouseholdMembersWithMidCertDueDateWithinPeriod(ByVal StateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetGetHouseholdMembersWithMidCertDueDateWithinPeriod", New Object() {StateWicId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the call started by the Begin method finishes, and rethrows any error from
        ''' that call here. Element 0 of the result array holds the return value. CType throws
        ''' InvalidCastException if that value is not a DataSet, and gives Nothing if the value is
        ''' Nothing.
        ''' </summary>
        Public Function EndGetGetHouseholdMembersWithMidCertDueDateWithinPeriod(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so Completed handlers get Nothing as UserState and cannot
        ''' use it to tell two pending calls of this operation apart.
        ''' </summary>
        Public Overloads Sub GetGetHouseholdMembersWithMidCertDueDateWithinPeriodAsync(ByVal StateWicId As String)
            Me.GetGetHouseholdMembersWithMidCertDueDateWithinPeriodAsync(StateWicId, Nothing)
        End Sub
        
        ''' <summary>
        ''' The completion delegate is created on the first call only and then reused by later calls
        ''' on this proxy instance. InvokeAsync invokes it when the call succeeds, fails or is
        ''' cancelled.
        ''' </summary>
        Public Overloads Sub GetGetHouseholdMembersWithMidCertDueDateWithinPeriodAsync(ByVal StateWicId As String, ByVal userState As Object)
            If (Me.GetGetHouseholdMembersWithMidCertDueDateWithinPeriodOperationCompleted Is Nothing) Then
                Me.GetGetHouseholdMembersWithMidCertDueDateWithinPeriodOperationCompleted = AddressOf Me.OnGetGetHouseholdMembersWithMidCertDueDateWithinPeriodOperationCompleted
            End If
            Me.InvokeAsync("GetGetHouseholdMembersWithMidCertDueDateWithinPeriod", New Object() {StateWicId}, Me.GetGetHouseholdMembersWithMidCertDueDateWithinPeriodOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the async call ends. It first tests the event's backing field, so nothing is
        ''' built or raised when no handler is attached, and the result is then discarded. Otherwise
        ''' it copies Results, Error, Cancelled and UserState from the library's
        ''' InvokeCompletedEventArgs into the typed args for the handlers.
        ''' </summary>
        Private Sub OnGetGetHouseholdMembersWithMidCertDueDateWithinPeriodOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetGetHouseholdMembersWithMidCertDueDateWithinPeriodCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetGetHouseholdMembersWithMidCertDueDateWithinPeriodCompleted(Me, New GetGetHouseholdMembersWithMidCertDueDateWithinPeriodCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The attributes on this method define the message for every form of the operation: the
        ''' action, the request and response namespaces, literal use, and wrapped parameters. The
        ''' return value is read from an unqualified element named UpdateMidCertificationAssessment.
        ''' The Begin and Async forms name this method by string, so renaming it or changing these
        ''' attributes changes all three paths.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/UpdateMidCertificationAsses" & _
            "sment", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateMidCertificationAssessment(ByVal MidCertificationID As Integer, ByVal UpdateMode As String, ByVal UserID As String, ByVal Timestamp As String, ByVal AgencyID As String, ByVal ServiceSiteID As String) As <System.Xml.Serialization.XmlElementAttribute("UpdateMidCertificationAssessment", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> String
            ' The array maps to this method's parameters by position, so its order must stay
            ' MidCertificationID, UpdateMode, UserID, Timestamp, AgencyID, ServiceSiteID. For
            ' example, if AgencyID and ServiceSiteID were swapped in the array, each value would
            ' be sent under the other's element name. The Integer ID is boxed into the Object
            ' array.
            Dim results() As Object = Me.Invoke("UpdateMidCertificationAssessment", New Object() {MidCertificationID, UpdateMode, UserID, Timestamp, AgencyID, ServiceSiteID})
            ' If the response carries no return element, results(0) is Nothing and the method
            ' returns Nothing, not an empty string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends the same six values in the same order as the blocking form, plus the callback and
        ''' the state that comes back through the IAsyncResult.
        ''' </summary>
        Public Function BeginUpdateMidCertificationAssessment(ByVal MidCertificationID As Integer, ByVal UpdateMode As String, ByVal UserID As String, ByVal Timestamp As String, ByVal AgencyID As String, ByVal ServiceSiteID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("UpdateMidCertificationAssessment", New Object() {MidCertificationID, UpdateMode, UserID, Timestamp, AgencyID, ServiceSiteID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult from BeginUpdateMidCertificationAssessment. Errors from
        ''' the call surface here, not in the Begin call.
        ''' </summary>
        Public Function EndUpdateMidCertificationAssessment(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Convenience overload that calls the full overload with a userState of Nothing.
        ''' </summary>
        Public Overloads Sub UpdateMidCertificationAssessmentAsync(ByVal MidCertificationID As Integer, ByVal UpdateMode As String, ByVal UserID As String, ByVal Timestamp As String, ByVal AgencyID As String, ByVal ServiceSiteID As String)
            Me.UpdateMidCertificationAssessmentAsync(MidCertificationID, UpdateMode, UserID, Timestamp, AgencyID, ServiceSiteID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the delegate for OnUpdateMidCertificationAssessmentOperationCompleted on first
        ''' use, then starts the call with the six values in the same positional order as the other
        ''' forms.
        ''' </summary>
        Public Overloads Sub UpdateMidCertificationAssessmentAsync(ByVal MidCertificationID As Integer, ByVal UpdateMode As String, ByVal UserID As String, ByVal Timestamp As String, ByVal AgencyID As String, ByVal ServiceSiteID As String, ByVal userState As Object)
            If (Me.UpdateMidCertificationAssessmentOperationCompleted Is Nothing) Then
                Me.UpdateMidCertificationAssessmentOperationCompleted = AddressOf Me.OnUpdateMidCertificationAssessmentOperationCompleted
            End If
            Me.InvokeAsync("UpdateMidCertificationAssessment", New Object() {MidCertificationID, UpdateMode, UserID, Timestamp, AgencyID, ServiceSiteID}, Me.UpdateMidCertificationAssessmentOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises UpdateMidCertificationAssessmentCompleted only when a handler is attached. When
        ''' Error is set, the string result in Results should not be read.
        ''' </summary>
        Private Sub OnUpdateMidCertificationAssessmentOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateMidCertificationAssessmentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateMidCertificationAssessmentCompleted(Me, New UpdateMidCertificationAssessmentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action is one string split into two literals joined with &amp;, and it must equal
        ''' the action the service expects. Listing CompressionSoapExtensionAttribute after the SOAP
        ''' attribute has no effect, because attribute order in VB does not matter.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetReportParticipationListDa" & _
            "ta", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetReportParticipationListData(ByVal pParticipationCYM As String, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pReportBy As String, ByVal pExcelOutput As Boolean) As <System.Xml.Serialization.XmlElementAttribute("GetReportParticipationListData", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> String
            ' Each value is sent as a literal element named after its parameter, so renaming a
            ' parameter here changes the element name the service receives. pExcelOutput is boxed
            ' as a Boolean and serialized as an XML boolean.
            Dim results() As Object = Me.Invoke("GetReportParticipationListData", New Object() {pParticipationCYM, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pReportBy, pExcelOutput})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes the same six arguments as the blocking form, in the same order, and returns right
        ''' away.
        ''' </summary>
        Public Function BeginGetReportParticipationListData(ByVal pParticipationCYM As String, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pReportBy As String, ByVal pExcelOutput As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetReportParticipationListData", New Object() {pParticipationCYM, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pReportBy, pExcelOutput}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Call this once per Begin call, with its IAsyncResult. Element 0 of the result array is
        ''' the report string, or Nothing if none was returned.
        ''' </summary>
        Public Function EndGetReportParticipationListData(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards to the full overload with a userState of Nothing.
        ''' </summary>
        Public Overloads Sub GetReportParticipationListDataAsync(ByVal pParticipationCYM As String, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pReportBy As String, ByVal pExcelOutput As Boolean)
            Me.GetReportParticipationListDataAsync(pParticipationCYM, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pReportBy, pExcelOutput, Nothing)
        End Sub
        
        ''' <summary>
        ''' The delegate field is filled on the first async request only. Later requests reuse it,
        ''' so every async call of this operation ends in
        ''' OnGetReportParticipationListDataOperationCompleted.
        ''' </summary>
        Public Overloads Sub GetReportParticipationListDataAsync(ByVal pParticipationCYM As String, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pReportBy As String, ByVal pExcelOutput As Boolean, ByVal userState As Object)
            If (Me.GetReportParticipationListDataOperationCompleted Is Nothing) Then
                Me.GetReportParticipationListDataOperationCompleted = AddressOf Me.OnGetReportParticipationListDataOperationCompleted
            End If
            Me.InvokeAsync("GetReportParticipationListData", New Object() {pParticipationCYM, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pReportBy, pExcelOutput}, Me.GetReportParticipationListDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the library's completion args into
        ''' GetReportParticipationListDataCompletedEventArgs and raises the event only when a
        ''' handler is attached.
        ''' </summary>
        Private Sub OnGetReportParticipationListDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetReportParticipationListDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetReportParticipationListDataCompleted(Me, New GetReportParticipationListDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Has the same six parameters, in the same order, as GetReportParticipationListData. Only
        ''' the operation name string and the action tell the two apart, so a wrong name string here
        ''' sends the request to the other operation without any error on the client.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetParticipationVsEnrollment" & _
            "Report", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetParticipationVsEnrollmentReport(ByVal pParticipationCYM As String, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pReportBy As String, ByVal pExcelOutput As Boolean) As <System.Xml.Serialization.XmlElementAttribute("GetParticipationVsEnrollmentReport", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> String
            ' The name string is also used to find this method's metadata, so it must stay exactly
            ' the same as the method name.
            Dim results() As Object = Me.Invoke("GetParticipationVsEnrollmentReport", New Object() {pParticipationCYM, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pReportBy, pExcelOutput})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form of the same call. It needs a matching EndGetParticipationVsEnrollmentReport
        ''' to get the result or see its error.
        ''' </summary>
        Public Function BeginGetParticipationVsEnrollmentReport(ByVal pParticipationCYM As String, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pReportBy As String, ByVal pExcelOutput As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetParticipationVsEnrollmentReport", New Object() {pParticipationCYM, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pReportBy, pExcelOutput}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the call finishes. It returns the string in element 0 of the result array
        ''' and rethrows any error from the call.
        ''' </summary>
        Public Function EndGetParticipationVsEnrollmentReport(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a userState of Nothing.
        ''' </summary>
        Public Overloads Sub GetParticipationVsEnrollmentReportAsync(ByVal pParticipationCYM As String, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pReportBy As String, ByVal pExcelOutput As Boolean)
            Me.GetParticipationVsEnrollmentReportAsync(pParticipationCYM, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pReportBy, pExcelOutput, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the completion delegate on the first call only, then starts the request with the
        ''' six values in positional order.
        ''' </summary>
        Public Overloads Sub GetParticipationVsEnrollmentReportAsync(ByVal pParticipationCYM As String, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pReportBy As String, ByVal pExcelOutput As Boolean, ByVal userState As Object)
            If (Me.GetParticipationVsEnrollmentReportOperationCompleted Is Nothing) Then
                Me.GetParticipationVsEnrollmentReportOperationCompleted = AddressOf Me.OnGetParticipationVsEnrollmentReportOperationCompleted
            End If
            Me.InvokeAsync("GetParticipationVsEnrollmentReport", New Object() {pParticipationCYM, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pReportBy, pExcelOutput}, Me.GetParticipationVsEnrollmentReportOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetParticipationVsEnrollmentReportCompleted only when a handler is attached,
        ''' passing along the results, error, cancelled flag and user state.
        ''' </summary>
        Private Sub OnGetParticipationVsEnrollmentReportOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetParticipationVsEnrollmentReportCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetParticipationVsEnrollmentReportCompleted(Me, New GetParticipationVsEnrollmentReportCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the two report operations above, its action is a single literal. It has the same
        ''' parameter list, so the element names sent are the same and only the action and wrapper
        ''' element differ.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetWicParticipationPerFNS798", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetWicParticipationPerFNS798(ByVal pParticipationCYM As String, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pReportBy As String, ByVal pExcelOutput As Boolean) As <System.Xml.Serialization.XmlElementAttribute("GetWicParticipationPerFNS798", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> String
            ' Sends the six values by position, with pExcelOutput boxed as a Boolean, and blocks
            ' until the response arrives.
            Dim results() As Object = Me.Invoke("GetWicParticipationPerFNS798", New Object() {pParticipationCYM, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pReportBy, pExcelOutput})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form. The caller must call EndGetWicParticipationPerFNS798 with the returned
        ''' IAsyncResult.
        ''' </summary>
        Public Function BeginGetWicParticipationPerFNS798(ByVal pParticipationCYM As String, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pReportBy As String, ByVal pExcelOutput As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetWicParticipationPerFNS798", New Object() {pParticipationCYM, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pReportBy, pExcelOutput}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns element 0 of the result array as a String. A missing value gives Nothing.
        ''' </summary>
        Public Function EndGetWicParticipationPerFNS798(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a userState of Nothing.
        ''' </summary>
        Public Overloads Sub GetWicParticipationPerFNS798Async(ByVal pParticipationCYM As String, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pReportBy As String, ByVal pExcelOutput As Boolean)
            Me.GetWicParticipationPerFNS798Async(pParticipationCYM, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pReportBy, pExcelOutput, Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses the same lazy-cache pattern: the delegate is assigned once and reused by every
        ''' later async call on this proxy.
        ''' </summary>
        Public Overloads Sub GetWicParticipationPerFNS798Async(ByVal pParticipationCYM As String, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pReportBy As String, ByVal pExcelOutput As Boolean, ByVal userState As Object)
            If (Me.GetWicParticipationPerFNS798OperationCompleted Is Nothing) Then
                Me.GetWicParticipationPerFNS798OperationCompleted = AddressOf Me.OnGetWicParticipationPerFNS798OperationCompleted
            End If
            Me.InvokeAsync("GetWicParticipationPerFNS798", New Object() {pParticipationCYM, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pReportBy, pExcelOutput}, Me.GetWicParticipationPerFNS798OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps InvokeCompletedEventArgs in GetWicParticipationPerFNS798CompletedEventArgs and
        ''' raises the event only when a handler is attached.
        ''' </summary>
        Private Sub OnGetWicParticipationPerFNS798OperationCompleted(ByVal arg As Object)
            If (Not (Me.GetWicParticipationPerFNS798CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetWicParticipationPerFNS798Completed(Me, New GetWicParticipationPerFNS798CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The return value has no XmlElementAttribute, so the serializer reads it from the default
        ''' element named after the method plus "Result", which is SaveBfHistoryEntriesResult.
        ''' Adding such an attribute would change the element that is read.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveBfHistoryEntries", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveBfHistoryEntries(ByVal bfHistoryEntryXml As String) As String
            ' bfHistoryEntryXml is sent as the text of one element, and the serializer escapes
            ' markup characters. Callers should pass the XML as plain text, not already escaped.
            Dim results() As Object = Me.Invoke("SaveBfHistoryEntries", New Object() {bfHistoryEntryXml})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form with the single string argument. It needs a matching EndSaveBfHistoryEntries.
        ''' </summary>
        Public Function BeginSaveBfHistoryEntries(ByVal bfHistoryEntryXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveBfHistoryEntries", New Object() {bfHistoryEntryXml}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the service's string reply from element 0 of the result array, and rethrows any
        ''' error from the call.
        ''' </summary>
        Public Function EndSaveBfHistoryEntries(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a userState of Nothing.
        ''' </summary>
        Public Overloads Sub SaveBfHistoryEntriesAsync(ByVal bfHistoryEntryXml As String)
            Me.SaveBfHistoryEntriesAsync(bfHistoryEntryXml, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the completion delegate on first use, then starts the request with the one XML
        ''' string argument.
        ''' </summary>
        Public Overloads Sub SaveBfHistoryEntriesAsync(ByVal bfHistoryEntryXml As String, ByVal userState As Object)
            If (Me.SaveBfHistoryEntriesOperationCompleted Is Nothing) Then
                Me.SaveBfHistoryEntriesOperationCompleted = AddressOf Me.OnSaveBfHistoryEntriesOperationCompleted
            End If
            Me.InvokeAsync("SaveBfHistoryEntries", New Object() {bfHistoryEntryXml}, Me.SaveBfHistoryEntriesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SaveBfHistoryEntriesCompleted only when a handler is attached. Its args carry the
        ''' reply string in Results.
        ''' </summary>
        Private Sub OnSaveBfHistoryEntriesOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveBfHistoryEntriesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveBfHistoryEntriesCompleted(Me, New SaveBfHistoryEntriesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no arguments, so the request wrapper element has no children. The reply comes back
        ''' in an unqualified element named GetDuplicatePartCriteria.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetDuplicatePartCriteria", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetDuplicatePartCriteria() As <System.Xml.Serialization.XmlElementAttribute("GetDuplicatePartCriteria", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> String
            ' New Object(-1) {} declares an array whose upper bound is -1, which means zero
            ' elements. That matches a method with no parameters, so Invoke serializes nothing
            ' inside the wrapper.
            Dim results() As Object = Me.Invoke("GetDuplicatePartCriteria", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form with no operation arguments, only the callback and state. It uses the same
        ''' zero-length array as the blocking form.
        ''' </summary>
        Public Function BeginGetDuplicatePartCriteria(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetDuplicatePartCriteria", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult from BeginGetDuplicatePartCriteria. It returns element 0
        ''' of the result array as a String.
        ''' </summary>
        Public Function EndGetDuplicatePartCriteria(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a userState of Nothing, so handlers cannot tell overlapping calls apart by
        ''' UserState.
        ''' </summary>
        Public Overloads Sub GetDuplicatePartCriteriaAsync()
            Me.GetDuplicatePartCriteriaAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Fills the delegate field on first use, then starts the call with an empty argument
        ''' array.
        ''' </summary>
        Public Overloads Sub GetDuplicatePartCriteriaAsync(ByVal userState As Object)
            If (Me.GetDuplicatePartCriteriaOperationCompleted Is Nothing) Then
                Me.GetDuplicatePartCriteriaOperationCompleted = AddressOf Me.OnGetDuplicatePartCriteriaOperationCompleted
            End If
            Me.InvokeAsync("GetDuplicatePartCriteria", New Object(-1) {}, Me.GetDuplicatePartCriteriaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetDuplicatePartCriteriaCompleted only when a handler is attached, wrapping the
        ''' library's completion args.
        ''' </summary>
        Private Sub OnGetDuplicatePartCriteriaOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDuplicatePartCriteriaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDuplicatePartCriteriaCompleted(Me, New GetDuplicatePartCriteriaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends stateWicIDs as one string element and reads the reply from an unqualified element
        ''' named GetDuplicateParticipantData.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetDuplicateParticipantData", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetDuplicateParticipantData(ByVal stateWicIDs As String) As <System.Xml.Serialization.XmlElementAttribute("GetDuplicateParticipantData", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> String
            ' One string argument, passed as a one-element array in parameter position 0.
            Dim results() As Object = Me.Invoke("GetDuplicateParticipantData", New Object() {stateWicIDs})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form. The result and any error are available only through
        ''' EndGetDuplicateParticipantData.
        ''' </summary>
        Public Function BeginGetDuplicateParticipantData(ByVal stateWicIDs As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetDuplicateParticipantData", New Object() {stateWicIDs}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the call finishes, then returns element 0 of the result array. A missing
        ''' reply gives Nothing.
        ''' </summary>
        Public Function EndGetDuplicateParticipantData(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a userState of Nothing.
        ''' </summary>
        Public Overloads Sub GetDuplicateParticipantDataAsync(ByVal stateWicIDs As String)
            Me.GetDuplicateParticipantDataAsync(stateWicIDs, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the completion delegate once per proxy instance and reuses it for later calls.
        ''' </summary>
        Public Overloads Sub GetDuplicateParticipantDataAsync(ByVal stateWicIDs As String, ByVal userState As Object)
            If (Me.GetDuplicateParticipantDataOperationCompleted Is Nothing) Then
                Me.GetDuplicateParticipantDataOperationCompleted = AddressOf Me.OnGetDuplicateParticipantDataOperationCompleted
            End If
            Me.InvokeAsync("GetDuplicateParticipantData", New Object() {stateWicIDs}, Me.GetDuplicateParticipantDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetDuplicateParticipantDataCompleted only when a handler is attached, copying the
        ''' results, error, cancelled flag and state.
        ''' </summary>
        Private Sub OnGetDuplicateParticipantDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDuplicateParticipantDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDuplicateParticipantDataCompleted(Me, New GetDuplicateParticipantDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The XML in xmlToSave is sent as escaped text of one element, and the reply comes back in
        ''' an unqualified element named SaveDuplicateParticipants.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveDuplicateParticipants", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveDuplicateParticipants(ByVal xmlToSave As String) As <System.Xml.Serialization.XmlElementAttribute("SaveDuplicateParticipants", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> String
            ' Blocks until the save call returns. An error from the service surfaces as an
            ' exception from Invoke.
            Dim results() As Object = Me.Invoke("SaveDuplicateParticipants", New Object() {xmlToSave})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form with the XML string. It needs a matching EndSaveDuplicateParticipants.
        ''' </summary>
        Public Function BeginSaveDuplicateParticipants(ByVal xmlToSave As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveDuplicateParticipants", New Object() {xmlToSave}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any error from the call and returns element 0 of the result array as a String.
        ''' </summary>
        Public Function EndSaveDuplicateParticipants(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a userState of Nothing.
        ''' </summary>
        Public Overloads Sub SaveDuplicateParticipantsAsync(ByVal xmlToSave As String)
            Me.SaveDuplicateParticipantsAsync(xmlToSave, Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses the same lazy delegate cache as the other operations, then starts the save with the
        ''' single XML string.
        ''' </summary>
        Public Overloads Sub SaveDuplicateParticipantsAsync(ByVal xmlToSave As String, ByVal userState As Object)
            If (Me.SaveDuplicateParticipantsOperationCompleted Is Nothing) Then
                Me.SaveDuplicateParticipantsOperationCompleted = AddressOf Me.OnSaveDuplicateParticipantsOperationCompleted
            End If
            Me.InvokeAsync("SaveDuplicateParticipants", New Object() {xmlToSave}, Me.SaveDuplicateParticipantsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SaveDuplicateParticipantsCompleted only when a handler is attached. Without a
        ''' handler, the reply and any error from the async call are dropped.
        ''' </summary>
        Private Sub OnSaveDuplicateParticipantsOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveDuplicateParticipantsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveDuplicateParticipantsCompleted(Me, New SaveDuplicateParticipantsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
